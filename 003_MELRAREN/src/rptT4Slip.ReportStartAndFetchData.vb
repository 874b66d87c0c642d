Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports MELRAREN.Reports

Partial Friend Class rptT4Slip
   Inherits GrapeCity.ActiveReports.SectionReport

   ' ActiveReport designer truncates control names after 31 characters.
   ' Hence most names are longer and use underscore as a separator. Underscore can't get used much
   ' due to conflicts with name-spacing so we use uppercase D for other duplicate T4 boxes. Also, do not
   ' name any controls starting with "T4", because the report designer will .TrimStart("T4") after the
   ' underscore to get a highlighted control.
   Private WithEvents txtBox44_2 As TextBox
   Private WithEvents txtBox20_2 As TextBox
   Private WithEvents txtBox46_2 As TextBox
   Private WithEvents txtBox52_2 As TextBox
   Private WithEvents txtBox55_2 As TextBox
   Private WithEvents txtBox56_2 As TextBox
   Private WithEvents txtApproval As TextBox
   Private WithEvents txtApproval_2 As TextBox
   Private WithEvents txtOption As TextBox
   Private WithEvents txtOption_2 As TextBox

   Private WithEvents txtBox50 As TextBox
   Private WithEvents txtBox50_2 As TextBox
   Private WithEvents txtBox22 As TextBox
   Private WithEvents txtBox22D As TextBox
   Private WithEvents txtBox14_2D As TextBox
   Private WithEvents txtBox18D As TextBox
   Private WithEvents txtBox22_2D As TextBox
   Private WithEvents txtBox17_2D As TextBox
   Private WithEvents txtBox17D As TextBox
   Private WithEvents txtBox55_2D As TextBox
   Private WithEvents txtBox55D As TextBox
   Private WithEvents txtBox14D As TextBox
   Private WithEvents txtBox16_2D As TextBox
   Private WithEvents txtBox18_2D As TextBox
   Private WithEvents txtBox16D As TextBox
   Private WithEvents txtBox16a As TextBox
   Private WithEvents txtBox17a As TextBox
   Private WithEvents txtBox17aD As TextBox
   Private WithEvents txtBox16aD As TextBox
   Private WithEvents txtBox16a_2 As TextBox
   Private WithEvents txtBox17a_2 As TextBox
   Private WithEvents txtBox17a_2D As TextBox
   Private WithEvents txtBox16a_2D As TextBox
   Private WithEvents txtBox45 As TextBox
   Private WithEvents txtBox45_2 As TextBox
   Private WithEvents txtBox29 As TextBox
   Private WithEvents txtBox29_2 As TextBox

   Private mblnIsFirstPage As Boolean = True

   Public Sub New()
      InitializeComponent()
   End Sub

   ''' <summary>
   ''' Set if there are more than 6 optional boxes, to put remaining boxes on second sheet
   ''' </summary>
   Public WriteOnly Property OtherBoxes() As IEnumerable(Of (String, Decimal))
      Set(value As IEnumerable(Of (String, Decimal)))
         mlstOtherBoxes = value
         ' A non-Nothing list marks this report as a continuation sheet, so OtherBoxes must be set
         ' before the report runs, and setting it to Nothing makes the report a first sheet again.
         mblnIsFirstPage = (mlstOtherBoxes Is Nothing)
      End Set
   End Property

   Private Sub rptT4Slip_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
      'Create (at runtime) a field for each placeholder on the report, filling with blank values to start with.
      'The same field name is used for both copies of each box on the sheet, so both show the same data.
      SetMatchingFields(Me.txtEmployerName, Me.txtEmployerName_2, "EmployerName")
      SetMatchingFields(Me.txtYear, Me.txtYear_2, "EmployerYear")
      SetMatchingFields(Me.txtEmployeeName, Me.txtEmployeeName_2, "EmployeeNameFull")

      SetMatchingFields(Me.txtBox10, Me.txtBox10_2, "Box10")
      SetMatchingFields(Me.txtBox12, Me.txtBox12_2, "Box12Text")

      SetMatchingFields(Me.txtBox24, Me.txtBox24_2, "Box24")
      SetMatchingFields(Me.txtBox26, Me.txtBox26_2, "Box26")
      SetMatchingFields(Me.txtBox28CPP, Me.txtBox28CPP_2, "Box28CPPText")
      SetMatchingFields(Me.txtBox28EI, Me.txtBox28EI_2, "Box28EIText")
      SetMatchingFields(Me.txtBox28PPIP, Me.txtBox28PPIP_2, "Box28PPIPText")
      SetMatchingFields(Me.txtOption, Me.txtOption_2, "T4TypeText")
      SetMatchingFields(Me.txtBox14, Me.txtBox14_2, "Box14")
      SetMatchingFields(Me.txtBox16, Me.txtBox16_2, "Box16")
      SetMatchingFields(Me.txtBox16a, Me.txtBox16a_2, "Box16a")
      SetMatchingFields(Me.txtBox17, Me.txtBox17_2, "Box17")
      SetMatchingFields(Me.txtBox17a, Me.txtBox17a_2, "Box17a")
      SetMatchingFields(Me.txtBox18, Me.txtBox18_2, "Box18")
      SetMatchingFields(Me.txtBox20, Me.txtBox20_2, "Box20")
      SetMatchingFields(Me.txtBox22, Me.txtBox22_2, "Box22")
      SetMatchingFields(Me.txtBox29, Me.txtBox29_2, "Box29")
      SetMatchingFields(Me.txtBox44, Me.txtBox44_2, "Box44")
      SetMatchingFields(Me.txtBox45, Me.txtBox45_2, "Box45")
      SetMatchingFields(Me.txtBox46, Me.txtBox46_2, "Box46")
      SetMatchingFields(Me.txtBox50, Me.txtBox50_2, "Box50")
      SetMatchingFields(Me.txtBox52, Me.txtBox52_2, "Box52")
      SetMatchingFields(Me.txtBox54, Me.txtBox54_2, "EmployerPayrollAccountNumber")
      SetMatchingFields(Me.txtBox55, Me.txtBox55_2, "Box55")
      SetMatchingFields(Me.txtBox56, Me.txtBox56_2, "Box56")

      SetMatchingFields(Me.txtEmployeeAddress1, Me.txtEmployeeAddress1_2, "EmployeeAddress1")
      SetMatchingFields(Me.txtEmployeeAddress2, Me.txtEmployeeAddress2_2, "EmployeeAddress2")
      SetMatchingFields(Me.txtEmployeeAddress3, Me.txtEmployeeAddress3_2, "EmployeeAddress3")

   End Sub

   ''' <summary>
   ''' Both copies are bound to the same field name, so one value fills both halves of the sheet.
   ''' Starting each field blank keeps unset boxes empty instead of unbound.
   ''' </summary>
   Private Sub SetMatchingFields(ctl1 As ARControl, ctl2 As ARControl, strField As String)
      ctl1.SetField(strField, "")
      ctl2.SetField(strField, "")
   End Sub

   Private Sub rptT4Slip_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
      If Not eArgs.EOF Then
         ' Only the first record of the data source is used on every fetch. DataSource must be an
         ' IEnumerable(Of clsLinqT4), and First throws if it holds no records.
         mobjT4 = CType(Me.DataSource, IEnumerable(Of clsLinqT4)).First
         ' Continuation sheets keep only the employer, year and employee name from the record.
         ' Everything cleared below must stay in step with the fields bound in ReportStart.
         If Not mblnIsFirstPage Then
            ' == For second and later sheets, need to wipe main T4 boxes to make sure they don't show up a second time.
            ' == All data required here will have earlier been extracted into the list of non-standard boxes ("other boxes")

            mobjT4.T4TypeText = Nothing
            mobjT4.Box14 = 0D
            mobjT4.Box16 = 0D
            mobjT4.Box16a = 0D
            mobjT4.Box17 = 0D
            mobjT4.Box17a = 0D
            mobjT4.Box18 = 0D
            mobjT4.Box20 = 0D
            mobjT4.Box22 = 0D
            mobjT4.Box24 = 0D
            mobjT4.Box26 = 0D
            mobjT4.Box29 = Nothing
            mobjT4.Box44 = 0D
            mobjT4.Box45 = Nothing
            mobjT4.Box46 = 0D
            mobjT4.Box50 = Nothing
            mobjT4.Box52 = 0D
            mobjT4.EmployerPayrollAccountNumber = Nothing '(for the Box54 display)
            mobjT4.Box55 = 0D
            mobjT4.Box56 = 0D

            ' The address is cleared as well, so it appears only on the first sheet.
            mobjT4.EmployeeAddress1 = Nothing
            mobjT4.EmployeeAddress2 = Nothing
            mobjT4.EmployeeAddress3 = Nothing
         End If

         ' A first sheet takes its optional boxes from the record itself. A continuation sheet
         ' takes the leftover boxes passed in through OtherBoxes.
         Dim lstOtherBoxes = If(mblnIsFirstPage, mobjT4.BoxOptional, mlstOtherBoxes)
         Dim lstDestBoxes = New List(Of (TextBox, TextBox, TextBox, TextBox)) From {
            (Me.txtBoxOth1, Me.txtBoxOthAmt1, Me.txtBoxOth1_2, Me.txtBoxOthAmt1_2),
            (Me.txtBoxOth2, Me.txtBoxOthAmt2, Me.txtBoxOth2_2, Me.txtBoxOthAmt2_2),
            (Me.txtBoxOth3, Me.txtBoxOthAmt3, Me.txtBoxOth3_2, Me.txtBoxOthAmt3_2),
            (Me.txtBoxOth4, Me.txtBoxOthAmt4, Me.txtBoxOth4_2, Me.txtBoxOthAmt4_2),
            (Me.txtBoxOth5, Me.txtBoxOthAmt5, Me.txtBoxOth5_2, Me.txtBoxOthAmt5_2),
            (Me.txtBoxOth6, Me.txtBoxOthAmt6, Me.txtBoxOth6_2, Me.txtBoxOthAmt6_2)
         }
         Dim i = 1
         ' Take(6) matches the six destination rows below. Any boxes past the sixth are not
         ' printed here and have to go to a further sheet through OtherBoxes. For example, 9
         ' optional boxes print 6 here and leave 3 for the next sheet.
         For Each tup In lstOtherBoxes.Take(6)
            ' i counts from 1, so the row index is i - 1. With fewer than six boxes, only the
            ' first rows are written.
            With lstDestBoxes(i - 1)
               ' The code and amount go to both copies so the two halves match.
               .Item1.Value = tup.Item1
               .Item2.Value = tup.Item2
               .Item3.Value = tup.Item1
               .Item4.Value = tup.Item2

               i += 1
            End With
         Next

      End If

   End Sub


End Class
