''' <summary>
''' Manages cheque print templates. Inserts, updates and deletes each open a transaction on the
''' shared connection, check the object's own validity, hand it to prvGXChequeTemplates, and commit
''' only after that call returns. Failures never propagate to the caller; they come back as False,
''' with any exception recorded in glbError. Reads pass straight through to the same provider.
''' SetDefaults clears a template's flags and text, then calls SetDefaultByPaperType to fill in the
''' print positions for the chosen paper type.
''' </summary>
Friend Class mgrGXChequeTemplate

	Public Shared Function InsertChequeTemplate(ByRef obj As clsGXChequeTemplates) As Boolean
		Try
			'Begin transaction
			Using objTransaction As clsDbTransaction = glbConnections.Connection.CreateTransaction
				' Validation runs after the transaction is opened. A False result leaves the Using
				' block without Commit, and the provider is never called.
				If Not obj.IsValidForInsert Then
					Return False
				End If
				prvGXChequeTemplates.Insert(obj)

				objTransaction.Commit()
			End Using
		Catch ex As Exception
			' Any exception from validation, the provider call or Commit ends up here. The caller
			' sees only False and must read glbError for the cause.
			glbError.SetError(ex)
			Return False
		End Try
		Return True
	End Function

	Public Shared Function UpdateChequeTemplate(ByRef obj As clsGXChequeTemplates) As Boolean
		Try
			'Begin transaction
			Using objTransaction As clsDbTransaction = glbConnections.Connection.CreateTransaction
				If Not obj.IsValidForUpdate Then
					Return False
				End If
				prvGXChequeTemplates.Update(obj)
				objTransaction.Commit()
			End Using
		Catch ex As Exception
			glbError.SetError(ex)
			Return False
		End Try
		Return True
	End Function

	Public Shared Function DeleteChequeTemplate(ByRef strChequeTemplateID As String) As Boolean
		' If GetByKey returns Nothing, the overload below fails on IsValidForDelete inside its
		' Try, records the exception and returns False.
		Dim objChequeTemplate As clsGXChequeTemplates = prvGXChequeTemplates.GetByKey(strChequeTemplateID)
		Return DeleteChequeTemplate(objChequeTemplate)
	End Function

	Public Shared Function DeleteChequeTemplate(ByRef obj As clsGXChequeTemplates) As Boolean
		Try
			'Begin transaction
			Using objTransaction As clsDbTransaction = glbConnections.Connection.CreateTransaction
				If Not obj.IsValidForDelete Then
					Return False
				End If
				prvGXChequeTemplates.Delete(obj)

				objTransaction.Commit()
			End Using

		Catch ex As Exception
			glbError.SetError(ex)
			Return False
		End Try
		Return True
	End Function

	Public Shared Function GetTemplatesAsListItems() As List(Of GARDENIA.AEListItemString)
		Dim lst As New List(Of GARDENIA.AEListItemString)
		For Each obj As clsGXChequeTemplates In prvGXChequeTemplates.GetListAll()

			' The template ID becomes the item value and the name becomes its display text, in the
			' order GetListAll returns them.
			lst.Add(New GARDENIA.AEListItemString(obj.ChequeTemplateID, obj.ChequeTemplateName))

		Next
		Return lst
	End Function

	Public Shared Function GetByKey(strChequeTemplateId As String) As clsGXChequeTemplates
		Return prvGXChequeTemplates.GetByKey(strChequeTemplateId)
	End Function

	Public Shared Sub SetDefaults(ByRef obj As clsGXChequeTemplates)
		With obj
			'basic defaults
			.ChequeTemplateName = String.Empty
			' Paper type must be set before SetDefaultByPaperType runs below, because that call
			' chooses the positions from it.
			.ChequePaperType = "SCS"
			.ChequeDateFormat = "A"
			.ChequeStubFormat = "F"
			.ShowCompanyLogo = False
			.ShowBusinessInformation = False
			.ShowChequeNumber = False
			.ShowMemo = False
			.CompanyLogo = Nothing
			.ShowDateFormat = False
			.ShowDollarSign = False
			.ShowSinglePayeeLine = False

			'set defaults by paper type
			mgrGXChequeTemplate.SetDefaultByPaperType(obj)
		End With
	End Sub

	Public Shared Sub SetDefaultByPaperType(ByRef obj As clsGXChequeTemplates)
		With obj
			' Only the two listed paper types set positions; any other value leaves every X and Y
			' unchanged. All of the assigned values lie between 0 and 1.
			Select Case .ChequePaperType
				Case "SCS"
					.CompanyLogoX = 0.0509554140127389D
					.CompanyLogoY = 0.113207547169811D
					.BusinessInformationX = 0.136855414D
					.BusinessInformationY = 0.113207547169811D
					.ChequeNumberX = 0.835987261146497D
					.ChequeNumberY = 0.0990566037735849D
					' The eight date positions share one Y and step along X by about 0.0254 each,
					' for example 0.7627, then 0.7881, then 0.8136.
					.Date1X = 0.762738853503185D
					.Date1Y = 0.283018867924528D
					.Date2X = 0.788146934D
					.Date2Y = 0.283018867924528D
					.Date3X = 0.813555014D
					.Date3Y = 0.283018867924528D
					.Date4X = 0.838963094D
					.Date4Y = 0.283018867924528D
					.Date5X = 0.864371174D
					.Date5Y = 0.283018867924528D
					.Date6X = 0.889779254D
					.Date6Y = 0.283018867924528D
					.Date7X = 0.915187334D
					.Date7Y = 0.283018867924528D
					.Date8X = 0.940595414D
					.Date8Y = 0.283018867924528D
					.AmountWordsX = 0.0621019108280255D
					.AmountWordsY = 0.424528301886792D
					.AmountX = 0.796178343949045D
					.AmountY = 0.424528301886792D
					.PayeeInformationX = 0.0605095541401274D
					.PayeeInformationY = 0.55188679245283D
					.SinglePayeeLineX = 0.0605095541401274D
					.SinglePayeeLineY = 0.311320754716981D
					.MemoX = 0.06050955D
					.MemoY = 0.85849057D
				' Here the date steps are mostly about 0.0251, but they are 0.0235 from Date3X to
				' Date4X and from Date7X to Date8X.
				Case "CSS"
					.CompanyLogoX = 0.023487859568D
					.CompanyLogoY = 0.01415094D
					.BusinessInformationX = 0.106478314772D
					.BusinessInformationY = 0.01415094D
					.ChequeNumberX = 0.822075239712D
					.ChequeNumberY = 0.01415094D
					.Date1X = 0.740650648909D
					.Date1Y = 0.1745283D
					.Date2X = 0.765704372878D
					.Date2Y = 0.1745283D
					.Date3X = 0.79075808717D
					.Date3Y = 0.1745283D
					.Date4X = 0.814245956415D
					.Date4Y = 0.1745283D
					.Date5X = 0.839299680384D
					.Date5Y = 0.1745283D
					.Date6X = 0.864353394676D
					.Date6Y = 0.1745283D
					.Date7X = 0.889407118645D
					.Date7Y = 0.1745283D
					.Date8X = 0.91289498789D
					.Date8Y = 0.1745283D
					.AmountWordsX = 0.048541583537D
					.AmountWordsY = 0.37264151D
					.AmountX = 0.767270227602D
					.AmountY = 0.37264151D
					.PayeeInformationX = 0.048541583537D
					.PayeeInformationY = 0.50943396D
					.SinglePayeeLineX = 0.048541583537D
					.SinglePayeeLineY = 0.25D
					.MemoX = 0.048541583537D
					.MemoY = 0.83490566D
			End Select
		End With
	End Sub
End Class
