''' <summary>
''' Holds the data for one RL-1 slip: employer and employee identity and addresses, the box amounts,
''' and the slip numbers. It also derives values from that data. The slip numbers are spaced into
''' three groups, the authorization has its hyphens stripped, and AllZero tests whether all the main
''' amount boxes are empty. The identification code and the 2D barcode are both obtained from
''' mgrGXRL1: the code from Year, and the barcode from the whole instance, so the fields should be
''' filled before Generate2DBarcode runs.
''' </summary>
Class clsLinqRL1
    ''' <summary>
    ''' Report field names: utlReport.SetField binds each slip text box to the member's name.
    ''' </summary>
    Public Enum menmCols
        ''' <summary>
        ''' Member names match property names of this class, including the formatted read-only
        ''' RL1Number...Box ones, so renaming a property means renaming its member here too.
        ''' </summary>
        EmployerName
        EmployerAddress1
        EmployerAddress2
        EmployerAddress1Display
        EmployerAddress2Display
        EmployerAddress3Display
        EmployerCity
        EmployerProvince
        EmployerPostalCode
        EmployeeID
        EmployeeFirstName
        EmployeeLastName
        EmployeeFullName
        EmployeeAddress1
        EmployeeAddress2
        EmployeeAddress1Display
        EmployeeAddress2Display
        EmployeeAddress3Display
        EmployeeCity
        EmployeeProvince
        EmployeePostalCode
        EmployeeSIN
        BoxA
        BoxBA
        BoxBB
        BoxC
        BoxD
        BoxE
        BoxF
        BoxG
        BoxH
        BoxI
        BoxJ
        BoxK
        BoxL
        BoxM
        BoxN
        BoxO
        BoxOCode
        BoxP
        BoxQ
        BoxR
        BoxS
        BoxT
        BoxV
        BoxW
        SlipCode
        RL1NumberBox
        RL1NumberOldBox
        RL1NumberXMLBox
        Authorization
        QRCodeText
    End Enum

    ''' <summary>
    ''' Exposes the instance as a property value, so code that reads properties by name can reach
    ''' the whole object.
    ''' </summary>
    Public ReadOnly Property Self As clsLinqRL1
        Get
            Return Me
        End Get
    End Property

    ''' <summary>
    ''' Year is the only input to IdentificationCode.
    ''' </summary>
    Public Property Year As Integer
    Public Property TransmitterNumber As String
    Public Property SlipCode As String
    Public Property Index As Integer

    ''' <summary>
    ''' Raw slip numbers; the matching ...Box properties give the spaced form.
    ''' </summary>
    Public Property RL1Number As String
    Public Property RL1NumberOld As String
    Public Property RL1NumberXML As String
    Public Property EmployerName As String

    Public Property EmployerAddress1 As String
    Public Property EmployerAddress2 As String
    Public Property EmployerAddress1Display As String
    Public Property EmployerAddress2Display As String
    Public Property EmployerAddress3Display As String
    Public Property EmployerCity As String
    Public Property EmployerProvince As String
    Public Property EmployerPostalCode As String


    Public Property EmployeeID As String
    Public Property EmployeeFirstName As String
    Public Property EmployeeLastName As String
    Public Property EmployeeFullName As String

    Public Property EmployeeAddress1 As String
    Public Property EmployeeAddress2 As String
    Public Property EmployeeAddress1Display As String
    Public Property EmployeeAddress2Display As String
    Public Property EmployeeAddress3Display As String
    Public Property EmployeeCity As String
    Public Property EmployeeProvince As String
    Public Property EmployeePostalCode As String
    Public Property EmployeeSIN As String

    ''' <summary>
    ''' The amounts are nullable, so Nothing marks a box with no value; AllZero counts Nothing the
    ''' same as 0.
    ''' </summary>
    Public Property BoxA As Nullable(Of Decimal)                'Employment Code
    Public Property BoxBA As Nullable(Of Decimal)               'CPP/QPP contributions
    Public Property BoxBB As Nullable(Of Decimal)               'Employee's Exempted CPP/QPP Earnings
    Public Property BoxC As Nullable(Of Decimal)                'Employment Insurance premiums
    Public Property BoxD As Nullable(Of Decimal)                'Employee's Exempted EI Earnings 
    Public Property BoxE As Nullable(Of Decimal)                'Total Insurable Earnings for EI
    Public Property BoxF As Nullable(Of Decimal)                'Total Pension Adjustments - no longer required
    Public Property BoxG As Nullable(Of Decimal)                'Pension Adjustments
    Public Property BoxH As Nullable(Of Decimal)                'Employment Income
    Public Property BoxI As Nullable(Of Decimal)                'Tips & gratuities
    Public Property BoxJ As Nullable(Of Decimal)                'Revenue Canada income tax deducted
    Public Property BoxK As Nullable(Of Decimal)                'Quebec income tax deducted
    Public Property BoxL As Nullable(Of Decimal)                'Union dues
    Public Property BoxM As Nullable(Of Decimal)                'Charitable donations
    Public Property BoxN As Nullable(Of Decimal)                'Tip & gratuities allocated - no longer required
    ''' <summary>
    ''' BoxO's amount pairs with the text in BoxOCode.
    ''' </summary>
    Public Property BoxO As Nullable(Of Decimal)
    Public Property BoxOCode As String
    Public Property BoxP As Nullable(Of Decimal)
    Public Property BoxQ As Nullable(Of Decimal)
    Public Property BoxR As Nullable(Of Decimal)
    Public Property BoxS As Nullable(Of Decimal)
    Public Property BoxT As Nullable(Of Decimal)
    Public Property BoxV As Nullable(Of Decimal)
    Public Property BoxW As Nullable(Of Decimal)
    ''' <summary>
    ''' Created once per instance; Clone copies only the reference, so a clone shares this object
    ''' with its source.
    ''' </summary>
    Public Property BoxOptional As New clsOptionalBoxes


    ''' <summary>
    ''' Stays Nothing until Generate2DBarcode runs, and is not refreshed when other properties
    ''' change.
    ''' </summary>
    Public Property Barcode2D As Drawing.Bitmap
    ''' <summary>
    ''' The value is computed on each read, for example "123456789" gives "123 456 789".
    ''' </summary>
    Public ReadOnly Property RL1NumberBox As String
        Get
            Return FormatRL1Box(RL1Number)
        End Get
    End Property
    Public ReadOnly Property RL1NumberOldBox As String
        Get
            Return FormatRL1Box(RL1NumberOld)
        End Get
    End Property
    Public ReadOnly Property RL1NumberXMLBox As String
        Get
            Return FormatRL1Box(RL1NumberXML)
        End Get
    End Property

    Private mstrAuthorization As String
    Public Property Authorization As String
        Get
            Return mstrAuthorization
        End Get
        Set(value As String)
            ' Hyphens are removed on set, so "12-34-56" is stored and read back as "123456".
            ' Assigning Nothing raises NullReferenceException, because Replace is called on the
            ' value.
            mstrAuthorization = value.Replace("-", "")
        End Set
    End Property
    Public ReadOnly Property IdentificationCode As String
        Get
            ' The code is recomputed from Year on every read, so Year must be set first.
            Return mgrGXRL1.GetRL1SlipIdentificationCode(Year)
        End Get
    End Property

    Public ReadOnly Property AllZero As Boolean
        Get
            ' The nested Ifs test the boxes in order and stop at the first non-zero one. Only the
            ' boxes listed here are checked: BoxBB, BoxD, BoxF, BoxN, BoxOCode and BoxOptional
            ' never affect the result. For example, BoxH = 0 with every other checked box Nothing
            ' gives True, while BoxL = 12.5 gives False.
            If BoxA.GetValueOrDefault(0) = 0 Then                '    Employment Code
                If BoxC.GetValueOrDefault(0) = 0 Then                '    Employment Insurance premiums
                    If BoxE.GetValueOrDefault(0) = 0 Then                '    Total Insurable Earnings for EI
                        If BoxG.GetValueOrDefault(0) = 0 Then                '    Pension Adjustments
                            If BoxH.GetValueOrDefault(0) = 0 Then                '    Employment Income
                                If BoxI.GetValueOrDefault(0) = 0 Then                '    Tips & gratuities
                                    If BoxJ.GetValueOrDefault(0) = 0 Then                '    Revenue Canada income tax deducted
                                        If BoxK.GetValueOrDefault(0) = 0 Then                '    Quebec income tax deducted
                                            If BoxL.GetValueOrDefault(0) = 0 Then                '    Union dues
                                                If BoxM.GetValueOrDefault(0) = 0 Then                '    Charitable donations
                                                    If BoxO.GetValueOrDefault(0) = 0 Then
                                                        If BoxP.GetValueOrDefault(0) = 0 Then
                                                            If BoxQ.GetValueOrDefault(0) = 0 Then
                                                                If BoxR.GetValueOrDefault(0) = 0 Then
                                                                    If BoxS.GetValueOrDefault(0) = 0 Then
                                                                        If BoxT.GetValueOrDefault(0) = 0 Then
                                                                            If BoxV.GetValueOrDefault(0) = 0 Then
                                                                                If BoxW.GetValueOrDefault(0) = 0 Then
                                                                                    Return True
                                                                                End If
                                                                            End If
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' Reached as soon as any checked box holds a non-zero value, including a negative one.
            Return False
        End Get
    End Property
    Public Sub Generate2DBarcode()
        ' The whole instance is passed in, so the barcode reflects the current field values; call
        ' this again after edits to keep Barcode2D current.
        Barcode2D = mgrGXRL1.Create2DBarcode(Me)
    End Sub
    Public Function Clone() As clsLinqRL1
        ' MemberwiseClone makes a shallow copy. Strings and nullable amounts are copied as values,
        ' but BoxOptional and Barcode2D still point to the same objects as the source.
        Return MemberwiseClone()
    End Function
    Private Function FormatRL1Box(strRL1Number As String) As String
        ' Only a value of exactly nine characters is split into 3-3-3 groups; any other length
        ' comes back unchanged. Nothing raises NullReferenceException at the Length check, so
        ' reading a ...Box property whose source number is unset fails.
        If strRL1Number.Length <> 9 Then
            Return strRL1Number
        Else
            Return strRL1Number.Substring(0, 3) & " " & strRL1Number.Substring(3, 3) & " " & strRL1Number.Substring(6, 3)
        End If
    End Function
End Class
