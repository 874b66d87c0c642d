' Holds one invoice template record (its keys, display flags, layout positions, message lines,
' logo scale and logo bytes) and checks it before it is inserted, updated or deleted. Property
' setters normalise input as it arrives: strings have surrounding spaces removed, Nothing becomes
' an empty string, and position decimals are rounded to eight places. IsValidForInsert and
' IsValidForUpdate both run an empty-name check and then IsValidForInsertUpdateGen, which tests
' fields in a fixed order and stops at the first failure after recording it through glbError.
' IsValidForDelete runs IsValidForDeleteGen the same way. Each validator returns only True or
' False, so after a False the caller reads glbError for the reason. Lookups for name uniqueness,
' record existence and child rows go through prvGXInvoiceTemplates and prvGXPreferences.
Imports AEDB.GlobalErrors

Namespace AEDB
    ''' -----------------------------------------------------------------------------
    ''' 
    ''' Class	: clsGXInvoiceTemplates
    ''' 
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' 	Summary of clsGXInvoiceTemplates.
    ''' </summary>
    ''' <remarks>
    ''' 	Extension Table, DO NOT GENERATE THIS FILE.
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Friend Class clsGXInvoiceTemplates

#Region "Members"

        ''' <summary>
        ''' Row identifier. Its setter trims it, and the general validation accepts it only when it
        ''' is empty or exactly 36 characters long. The uniqueness check compares this value, not
        ''' InvoiceTemplateID, against the record found under the same name.
        ''' </summary>
        Protected mstrRowID As String
        ''' <summary>
        ''' Key returned by GetListKey. The delete checks use it to find the stored record and any
        ''' preference rows that refer to it. It follows the same empty-or-36 length rule as
        ''' mstrRowID.
        ''' </summary>
        Protected mstrInvoiceTemplateID As String
        ''' <summary>
        ''' Must be 1 to 50 characters after trimming. It must also not match the name of a stored
        ''' record that has a different RowID.
        ''' </summary>
        Protected mstrInvoiceTemplateName As String
        ''' <summary>
        ''' Paper type and date format are checked against the static lists in mgrGXStatic rather
        ''' than by length. The default constructor leaves both as Nothing.
        ''' </summary>
        Protected mstrInvoicePaperType As String
        Protected mstrInvoiceDateFormat As String
        ''' <summary>
        ''' Display flags. No validation applies to them, and any combination of values is stored as
        ''' given.
        ''' </summary>
        Protected mblnShowCompanyLogo As Boolean
        Protected mblnShowBusinessInformation As Boolean
        Protected mblnShowGSTNumber As Boolean
        Protected mblnShowInvoiceNumber As Boolean
        Protected mblnShowBorder As Boolean
        Protected mblnShowUnitPrice As Boolean
        Protected mblnShowMessage As Boolean
        ''' <summary>
        ''' Layout positions. Each setter rounds its value to eight decimal places, and the general
        ''' validation requires each one to lie between 0 and 1 inclusive.
        ''' </summary>
        Protected mdecCompanyLogoX As Decimal
        Protected mdecCompanyLogoY As Decimal
        Protected mdecBusinessInformationX As Decimal
        Protected mdecBusinessInformationY As Decimal
        Protected mdecGSTNumberX As Decimal
        Protected mdecGSTNumberY As Decimal
        Protected mdecInvoiceNumberX As Decimal
        Protected mdecInvoiceNumberY As Decimal
        Protected mdecInvoiceLabelX As Decimal
        Protected mdecInvoiceLabelY As Decimal
        Protected mdecDateX As Decimal
        Protected mdecDateY As Decimal
        Protected mdecCustomerInformationX As Decimal
        Protected mdecCustomerInformationY As Decimal
        ''' <summary>
        ''' Three message lines, each allowed 0 to 78 characters after trimming.
        ''' </summary>
        Protected mstrInvoiceMessage1 As String
        Protected mstrInvoiceMessage2 As String
        Protected mstrInvoiceMessage3 As String
        ''' <summary>
        ''' Logo scale. The setter stores any Integer, and only the general validation enforces 1 to
        ''' 300, so the default of 0 fails until a value is set.
        ''' </summary>
        Protected mintCompanyLogoScale As Integer
        ''' <summary>
        ''' Logo image bytes. The setter and the constructor store the array reference passed in,
        ''' and no validation looks at its content or size.
        ''' </summary>
        Protected mbytCompanyLogo() As Byte

        ''' <summary>
        ''' Length limits used by IsValidForInsertUpdateGen. The name maximum is compared after
        ''' trimming, so a 52-character input with one space at each end becomes 50 characters and
        ''' passes.
        ''' </summary>
        Friend Const mcintInvoiceTemplateNameMinLength As Int32 = 1
        Friend Const mcintInvoiceTemplateNameMaxLength As Int32 = 50
        ''' <summary>
        ''' A minimum of 0 lets each message line be empty. The paired maximum of 78 is the value
        ''' the length check compares against.
        ''' </summary>
        Friend Const mcintInvoiceMessage1MinLength As Int32 = 0
        Friend Const mcintInvoiceMessage1MaxLength As Int32 = 78
        Friend Const mcintInvoiceMessage2MinLength As Int32 = 0
        Friend Const mcintInvoiceMessage2MaxLength As Int32 = 78
        Friend Const mcintInvoiceMessage3MinLength As Int32 = 0
        Friend Const mcintInvoiceMessage3MaxLength As Int32 = 78
        ''' <summary>
        ''' Inclusive range for the logo scale, so 0 or 301 fails while 1 and 300 pass. Both bounds
        ''' are turned into text and passed to the error raised for an out-of-range value.
        ''' </summary>
        Friend Const mcintCompanyLogoScaleMinValue As Int32 = 1
        Friend Const mcintCompanyLogoScaleMaxValue As Int32 = 300
        ''' <summary>
        ''' Inclusive 0 to 1 bounds for every position field, compared after the setter's rounding.
        ''' For example, 1.000000004 set through the property rounds to 1.00000000 and passes, while
        ''' 1.00000001 fails.
        ''' </summary>
        Friend Const mcdecCompanyLogoXMinValue As Decimal = 0D
        Friend Const mcdecCompanyLogoXMaxValue As Decimal = 1D
        Friend Const mcdecCompanyLogoYMinValue As Decimal = 0D
        Friend Const mcdecCompanyLogoYMaxValue As Decimal = 1D
        Friend Const mcdecBusinessInformationXMinValue As Decimal = 0D
        Friend Const mcdecBusinessInformationXMaxValue As Decimal = 1D
        Friend Const mcdecBusinessInformationYMinValue As Decimal = 0D
        Friend Const mcdecBusinessInformationYMaxValue As Decimal = 1D
        Friend Const mcdecGSTNumberXMinValue As Decimal = 0D
        Friend Const mcdecGSTNumberXMaxValue As Decimal = 1D
        Friend Const mcdecGSTNumberYMinValue As Decimal = 0D
        Friend Const mcdecGSTNumberYMaxValue As Decimal = 1D
        Friend Const mcdecInvoiceNumberXMinValue As Decimal = 0D
        Friend Const mcdecInvoiceNumberXMaxValue As Decimal = 1D
        Friend Const mcdecInvoiceNumberYMinValue As Decimal = 0D
        Friend Const mcdecInvoiceNumberYMaxValue As Decimal = 1D
        Friend Const mcdecInvoiceLabelXMinValue As Decimal = 0D
        Friend Const mcdecInvoiceLabelXMaxValue As Decimal = 1D
        Friend Const mcdecInvoiceLabelYMinValue As Decimal = 0D
        Friend Const mcdecInvoiceLabelYMaxValue As Decimal = 1D
        Friend Const mcdecDateXMinValue As Decimal = 0D
        Friend Const mcdecDateXMaxValue As Decimal = 1D
        Friend Const mcdecDateYMinValue As Decimal = 0D
        Friend Const mcdecDateYMaxValue As Decimal = 1D
        Friend Const mcdecCustomerInformationXMinValue As Decimal = 0D
        Friend Const mcdecCustomerInformationXMaxValue As Decimal = 1D
        Friend Const mcdecCustomerInformationYMinValue As Decimal = 0D
        Friend Const mcdecCustomerInformationYMaxValue As Decimal = 1D

        ''' -----------------------------------------------------------------------------
        '''<remarks>
        ''' Field descriptions for all fields within the table.  This is used for generating error messages
        ''' which require field descriptions.  To amend these, use the mgrDbLocal.AmendFieldDescription
        ''' method within Class Initialize.
        ''' </remarks>
        Friend Enum menmFields
            ''' <summary>
            ''' Members number consecutively from 388 in declaration order, so InvoiceTemplateName
            ''' is 390 and CompanyLogo is 418. Inserting or reordering a member shifts every value
            ''' after it. The validators pass these values to glbError.SetError, and
            ''' IsValidForInsert reads one back from glbError.ErrorField to tell which field failed.
            ''' </summary>
            RowID = 388
            InvoiceTemplateID
            InvoiceTemplateName
            InvoicePaperType
            InvoiceDateFormat
            ShowCompanyLogo
            ShowBusinessInformation
            ShowGSTNumber
            ShowInvoiceNumber
            ShowBorder
            ShowUnitPrice
            ShowMessage
            CompanyLogoX
            CompanyLogoY
            BusinessInformationX
            BusinessInformationY
            GSTNumberX
            GSTNumberY
            InvoiceNumberX
            InvoiceNumberY
            InvoiceLabelX
            InvoiceLabelY
            DateX
            DateY
            CustomerInformationX
            CustomerInformationY
            InvoiceMessage1
            InvoiceMessage2
            InvoiceMessage3
            CompanyLogoScale
            CompanyLogo
        End Enum

#End Region

#Region "Properties"

        Public Property RowID() As String
            Get
                RowID = mstrRowID
            End Get
            Set(ByVal Value As String)
                ' Nothing becomes an empty string, so the field is never Nothing after a set
                ' through this property. Other input is trimmed, so "  abc " is stored as "abc".
                If Value Is Nothing Then
                    mstrRowID = String.Empty
                Else
                    mstrRowID = Value.Trim
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same trimming and Nothing handling as RowID. The stored value is also what GetListKey
        ''' returns and what the delete checks look up.
        ''' </summary>
        Public Property InvoiceTemplateID() As String
            Get
                InvoiceTemplateID = mstrInvoiceTemplateID
            End Get
            Set(ByVal Value As String)
                If Value Is Nothing Then
                    mstrInvoiceTemplateID = String.Empty
                Else
                    mstrInvoiceTemplateID = Value.Trim
                End If
            End Set
        End Property

        ''' <summary>
        ''' Trimming happens here, before the uniqueness lookup, so " Standard" and "Standard" both
        ''' reach the lookup as the same text.
        ''' </summary>
        Public Property InvoiceTemplateName() As String
            Get
                InvoiceTemplateName = mstrInvoiceTemplateName
            End Get
            Set(ByVal Value As String)
                If Value Is Nothing Then
                    mstrInvoiceTemplateName = String.Empty
                Else
                    mstrInvoiceTemplateName = Value.Trim
                End If
            End Set
        End Property

        ''' <summary>
        ''' Values set through this property are trimmed before they are matched against the static
        ''' paper type list, so surrounding spaces do not cause a mismatch.
        ''' </summary>
        Public Property InvoicePaperType() As String
            Get
                InvoicePaperType = mstrInvoicePaperType
            End Get
            Set(ByVal Value As String)
                If Value Is Nothing Then
                    mstrInvoicePaperType = String.Empty
                Else
                    mstrInvoicePaperType = Value.Trim
                End If
            End Set
        End Property

        ''' <summary>
        ''' Trimmed for the same reason as the paper type, before the lookup in the
        ''' InvoiceDateFormat static list.
        ''' </summary>
        Public Property InvoiceDateFormat() As String
            Get
                InvoiceDateFormat = mstrInvoiceDateFormat
            End Get
            Set(ByVal Value As String)
                If Value Is Nothing Then
                    mstrInvoiceDateFormat = String.Empty
                Else
                    mstrInvoiceDateFormat = Value.Trim
                End If
            End Set
        End Property

        ''' <summary>
        ''' Plain flag with no normalisation or validation. The remaining Show properties follow the
        ''' same pattern.
        ''' </summary>
        Public Property ShowCompanyLogo() As Boolean
            Get
                ShowCompanyLogo = mblnShowCompanyLogo
            End Get
            Set(ByVal Value As Boolean)
                mblnShowCompanyLogo = Value
            End Set
        End Property

        Public Property ShowBusinessInformation() As Boolean
            Get
                ShowBusinessInformation = mblnShowBusinessInformation
            End Get
            Set(ByVal Value As Boolean)
                mblnShowBusinessInformation = Value
            End Set
        End Property

        Public Property ShowGSTNumber() As Boolean
            Get
                ShowGSTNumber = mblnShowGSTNumber
            End Get
            Set(ByVal Value As Boolean)
                mblnShowGSTNumber = Value
            End Set
        End Property

        Public Property ShowInvoiceNumber() As Boolean
            Get
                ShowInvoiceNumber = mblnShowInvoiceNumber
            End Get
            Set(ByVal Value As Boolean)
                mblnShowInvoiceNumber = Value
            End Set
        End Property

        Public Property ShowBorder() As Boolean
            Get
                ShowBorder = mblnShowBorder
            End Get
            Set(ByVal Value As Boolean)
                mblnShowBorder = Value
            End Set
        End Property

        Public Property ShowUnitPrice() As Boolean
            Get
                ShowUnitPrice = mblnShowUnitPrice
            End Get
            Set(ByVal Value As Boolean)
                mblnShowUnitPrice = Value
            End Set
        End Property

        Public Property ShowMessage() As Boolean
            Get
                ShowMessage = mblnShowMessage
            End Get
            Set(ByVal Value As Boolean)
                mblnShowMessage = Value
            End Set
        End Property

        ''' <summary>
        ''' Rounds to eight decimal places with the default midpoint-to-even rule of Math.Round. So
        ''' 0.123456785 is stored as 0.12345678, and 0.123456775 also becomes 0.12345678. The other
        ''' position setters below round the same way.
        ''' </summary>
        Public Property CompanyLogoX() As Decimal
            Get
                CompanyLogoX = mdecCompanyLogoX
            End Get
            Set(ByVal Value As Decimal)
                mdecCompanyLogoX = Math.Round(Value, 8)
            End Set
        End Property

        Public Property CompanyLogoY() As Decimal
            Get
                CompanyLogoY = mdecCompanyLogoY
            End Get
            Set(ByVal Value As Decimal)
                mdecCompanyLogoY = Math.Round(Value, 8)
            End Set
        End Property

        Public Property BusinessInformationX() As Decimal
            Get
                BusinessInformationX = mdecBusinessInformationX
            End Get
            Set(ByVal Value As Decimal)
                mdecBusinessInformationX = Math.Round(Value, 8)
            End Set
        End Property

        Public Property BusinessInformationY() As Decimal
            Get
                BusinessInformationY = mdecBusinessInformationY
            End Get
            Set(ByVal Value As Decimal)
                mdecBusinessInformationY = Math.Round(Value, 8)
            End Set
        End Property

        Public Property GSTNumberX() As Decimal
            Get
                GSTNumberX = mdecGSTNumberX
            End Get
            Set(ByVal Value As Decimal)
                mdecGSTNumberX = Math.Round(Value, 8)
            End Set
        End Property

        Public Property GSTNumberY() As Decimal
            Get
                GSTNumberY = mdecGSTNumberY
            End Get
            Set(ByVal Value As Decimal)
                mdecGSTNumberY = Math.Round(Value, 8)
            End Set
        End Property

        Public Property InvoiceNumberX() As Decimal
            Get
                InvoiceNumberX = mdecInvoiceNumberX
            End Get
            Set(ByVal Value As Decimal)
                mdecInvoiceNumberX = Math.Round(Value, 8)
            End Set
        End Property

        Public Property InvoiceNumberY() As Decimal
            Get
                InvoiceNumberY = mdecInvoiceNumberY
            End Get
            Set(ByVal Value As Decimal)
                mdecInvoiceNumberY = Math.Round(Value, 8)
            End Set
        End Property

        Public Property InvoiceLabelX() As Decimal
            Get
                InvoiceLabelX = mdecInvoiceLabelX
            End Get
            Set(ByVal Value As Decimal)
                mdecInvoiceLabelX = Math.Round(Value, 8)
            End Set
        End Property

        Public Property InvoiceLabelY() As Decimal
            Get
                InvoiceLabelY = mdecInvoiceLabelY
            End Get
            Set(ByVal Value As Decimal)
                mdecInvoiceLabelY = Math.Round(Value, 8)
            End Set
        End Property

        Public Property DateX() As Decimal
            Get
                DateX = mdecDateX
            End Get
            Set(ByVal Value As Decimal)
                mdecDateX = Math.Round(Value, 8)
            End Set
        End Property

        Public Property DateY() As Decimal
            Get
                DateY = mdecDateY
            End Get
            Set(ByVal Value As Decimal)
                mdecDateY = Math.Round(Value, 8)
            End Set
        End Property

        Public Property CustomerInformationX() As Decimal
            Get
                CustomerInformationX = mdecCustomerInformationX
            End Get
            Set(ByVal Value As Decimal)
                mdecCustomerInformationX = Math.Round(Value, 8)
            End Set
        End Property

        Public Property CustomerInformationY() As Decimal
            Get
                CustomerInformationY = mdecCustomerInformationY
            End Get
            Set(ByVal Value As Decimal)
                mdecCustomerInformationY = Math.Round(Value, 8)
            End Set
        End Property

        ''' <summary>
        ''' Trimmed before the 78-character check, so leading and trailing spaces do not count
        ''' toward the limit. The other two message lines behave the same.
        ''' </summary>
        Public Property InvoiceMessage1() As String
            Get
                InvoiceMessage1 = mstrInvoiceMessage1
            End Get
            Set(ByVal Value As String)
                If Value Is Nothing Then
                    mstrInvoiceMessage1 = String.Empty
                Else
                    mstrInvoiceMessage1 = Value.Trim
                End If
            End Set
        End Property

        Public Property InvoiceMessage2() As String
            Get
                InvoiceMessage2 = mstrInvoiceMessage2
            End Get
            Set(ByVal Value As String)
                If Value Is Nothing Then
                    mstrInvoiceMessage2 = String.Empty
                Else
                    mstrInvoiceMessage2 = Value.Trim
                End If
            End Set
        End Property

        Public Property InvoiceMessage3() As String
            Get
                InvoiceMessage3 = mstrInvoiceMessage3
            End Get
            Set(ByVal Value As String)
                If Value Is Nothing Then
                    mstrInvoiceMessage3 = String.Empty
                Else
                    mstrInvoiceMessage3 = Value.Trim
                End If
            End Set
        End Property

        ''' <summary>
        ''' No range check on set. A value outside 1 to 300 is accepted here and rejected later by
        ''' IsValidForInsertUpdateGen.
        ''' </summary>
        Public Property CompanyLogoScale() As Integer
            Get
                CompanyLogoScale = mintCompanyLogoScale
            End Get
            Set(ByVal Value As Integer)
                mintCompanyLogoScale = Value
            End Set
        End Property

        ''' <summary>
        ''' Get and Set hand over the same array object. Any change a caller makes to the array's
        ''' bytes after the set is therefore visible through this property.
        ''' </summary>
        Public Property CompanyLogo() As Byte()
            Get
                CompanyLogo = mbytCompanyLogo
            End Get
            Set(ByVal Value As Byte())
                mbytCompanyLogo = Value
            End Set
        End Property

#End Region

#Region "General Validation Methods"

        ''' <summary>
        ''' Runs each field rule in a fixed order and returns False at the first failure, after
        ''' recording it through glbError. Only one error is reported per call, and fields after the
        ''' failing one are not checked. Display flags and the logo bytes are not checked. The final
        ''' uniqueness test calls prvGXInvoiceTemplates, so it runs only when all local checks pass.
        ''' </summary>
        Public Function IsValidForInsertUpdateGen() As Boolean

            ' Holds the stored record found under the same name, if any. This method only compares
            ' it and does not change it.
            Dim objclsGXInvoiceTemplatesCompare As clsGXInvoiceTemplates = Nothing
            Dim intcomparison As Integer

            'Perform general validation 

            'RowID is a VC36 field, therefore validate for length equal to zero or 36.
            If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
                ' An empty value is accepted, as is one of exactly 36 characters. A 35-character
                ' value reports code 4754 against RowID, and Len gives 0 for an empty string.
                Call glbError.SetError(4754, menmFields.RowID, "RowID", "", "")
                Return False
            End If

            'InvoiceTemplateID is a VC36 field, therefore validate for length equal to zero or 36.
            If Len(mstrInvoiceTemplateID) <> 0 And Len(mstrInvoiceTemplateID) <> 36 Then
                ' Same length rule as RowID, reported with the same error code but with
                ' InvoiceTemplateID as the field.
                Call glbError.SetError(4754, menmFields.InvoiceTemplateID, "InvoiceTemplateID", "", "")
                Return False
            End If

            'InvoiceTemplateName is a non-null VC50 field, therefore validate for min length 1 max length 50.
            If Len(mstrInvoiceTemplateName) > mcintInvoiceTemplateNameMaxLength Then
                ' The maximum check comes first, so a 51-character name reports the too-long code
                ' rather than the too-short one.
                Call glbError.SetError(3014, menmFields.InvoiceTemplateName, "InvoiceTemplateName", "", "")
                Return False
            End If
            If Len(mstrInvoiceTemplateName) < 1 Then
                ' An empty name fails here with a different code from the too-long case.
                ' IsValidForInsert stops an empty name before this method runs.
                Call glbError.SetError(4751, menmFields.InvoiceTemplateName, "InvoiceTemplateName", "", "")
                Return False
            End If

            'InvoicePaperType is an enumeration value, therefore validate that it exists.
            If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.InvoicePaperType, mstrInvoicePaperType) = False Then
                ' StExists is asked whether the value appears in the InvoicePaperType static list.
                ' A False answer stops validation with code 3029.
                Call glbError.SetError(3029, menmFields.InvoicePaperType, "InvoicePaperType", "", "")
                Return False
            End If

            'InvoiceDateFormat is an enumeration value, therefore validate that it exists.
            If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.InvoiceDateFormat, mstrInvoiceDateFormat) = False Then
                ' Uses the InvoiceDateFormat list and the same error code as the paper type check.
                ' The field enum passed to SetError tells the two failures apart.
                Call glbError.SetError(3029, menmFields.InvoiceDateFormat, "InvoiceDateFormat", "", "")
                Return False
            End If

            'CompanyLogoX is an optional D(18,8) field with valid values 0 - 1.
            'Validate if not missing but value outside range.
            If mdecCompanyLogoX < mcdecCompanyLogoXMinValue Or mdecCompanyLogoX > mcdecCompanyLogoXMaxValue Then
                ' The comparison is inclusive at both ends. The bounds are passed as text for the
                ' error message, so a value of 1.5 reports the allowed range as "0" to "1".
                Call glbError.SetError(4752, menmFields.CompanyLogoX, "CompanyLogoX", mcdecCompanyLogoXMinValue.ToString, mcdecCompanyLogoXMaxValue.ToString)
                Return False
            End If

            'CompanyLogoY is an optional D(18,8) field with valid values 0 - 1.
            'Validate if not missing but value outside range.
            If mdecCompanyLogoY < mcdecCompanyLogoYMinValue Or mdecCompanyLogoY > mcdecCompanyLogoYMaxValue Then
                Call glbError.SetError(4752, menmFields.CompanyLogoY, "CompanyLogoY", mcdecCompanyLogoYMinValue.ToString, mcdecCompanyLogoYMaxValue.ToString)
                Return False
            End If

            'BusinessInformationX is an optional D(18,8) field with valid values 0 - 1.
            'Validate if not missing but value outside range.
            If mdecBusinessInformationX < mcdecBusinessInformationXMinValue Or mdecBusinessInformationX > mcdecBusinessInformationXMaxValue Then
                ' Each remaining position check follows the CompanyLogoX pattern, with its own
                ' field enum and bounds. Because all of them share code 4752, the field value
                ' passed is what identifies which position failed.
                Call glbError.SetError(4752, menmFields.BusinessInformationX, "BusinessInformationX", mcdecBusinessInformationXMinValue.ToString, mcdecBusinessInformationXMaxValue.ToString)
                Return False
            End If

            'BusinessInformationY is an optional D(18,8) field with valid values 0 - 1.
            'Validate if not missing but value outside range.
            If mdecBusinessInformationY < mcdecBusinessInformationYMinValue Or mdecBusinessInformationY > mcdecBusinessInformationYMaxValue Then
                Call glbError.SetError(4752, menmFields.BusinessInformationY, "BusinessInformationY", mcdecBusinessInformationYMinValue.ToString, mcdecBusinessInformationYMaxValue.ToString)
                Return False
            End If

            'GSTNumberX is an optional D(18,8) field with valid values 0 - 1.
            'Validate if not missing but value outside range.
            If mdecGSTNumberX < mcdecGSTNumberXMinValue Or mdecGSTNumberX > mcdecGSTNumberXMaxValue Then
                Call glbError.SetError(4752, menmFields.GSTNumberX, "GSTNumberX", mcdecGSTNumberXMinValue.ToString, mcdecGSTNumberXMaxValue.ToString)
                Return False
            End If

            'GSTNumberY is an optional D(18,8) field with valid values 0 - 1.
            'Validate if not missing but value outside range.
            If mdecGSTNumberY < mcdecGSTNumberYMinValue Or mdecGSTNumberY > mcdecGSTNumberYMaxValue Then
                Call glbError.SetError(4752, menmFields.GSTNumberY, "GSTNumberY", mcdecGSTNumberYMinValue.ToString, mcdecGSTNumberYMaxValue.ToString)
                Return False
            End If

            'InvoiceNumberX is an optional D(18,8) field with valid values 0 - 1.
            'Validate if not missing but value outside range.
            If mdecInvoiceNumberX < mcdecInvoiceNumberXMinValue Or mdecInvoiceNumberX > mcdecInvoiceNumberXMaxValue Then
                Call glbError.SetError(4752, menmFields.InvoiceNumberX, "InvoiceNumberX", mcdecInvoiceNumberXMinValue.ToString, mcdecInvoiceNumberXMaxValue.ToString)
                Return False
            End If

            'InvoiceNumberY is an optional D(18,8) field with valid values 0 - 1.
            'Validate if not missing but value outside range.
            If mdecInvoiceNumberY < mcdecInvoiceNumberYMinValue Or mdecInvoiceNumberY > mcdecInvoiceNumberYMaxValue Then
                Call glbError.SetError(4752, menmFields.InvoiceNumberY, "InvoiceNumberY", mcdecInvoiceNumberYMinValue.ToString, mcdecInvoiceNumberYMaxValue.ToString)
                Return False
            End If

            'InvoiceLabelX is an optional D(18,8) field with valid values 0 - 1.
            'Validate if not missing but value outside range.
            If mdecInvoiceLabelX < mcdecInvoiceLabelXMinValue Or mdecInvoiceLabelX > mcdecInvoiceLabelXMaxValue Then
                Call glbError.SetError(4752, menmFields.InvoiceLabelX, "InvoiceLabelX", mcdecInvoiceLabelXMinValue.ToString, mcdecInvoiceLabelXMaxValue.ToString)
                Return False
            End If

            'InvoiceLabelY is an optional D(18,8) field with valid values 0 - 1.
            'Validate if not missing but value outside range.
            If mdecInvoiceLabelY < mcdecInvoiceLabelYMinValue Or mdecInvoiceLabelY > mcdecInvoiceLabelYMaxValue Then
                Call glbError.SetError(4752, menmFields.InvoiceLabelY, "InvoiceLabelY", mcdecInvoiceLabelYMinValue.ToString, mcdecInvoiceLabelYMaxValue.ToString)
                Return False
            End If

            'DateX is an optional D(18,8) field with valid values 0 - 1.
            'Validate if not missing but value outside range.
            If mdecDateX < mcdecDateXMinValue Or mdecDateX > mcdecDateXMaxValue Then
                Call glbError.SetError(4752, menmFields.DateX, "DateX", mcdecDateXMinValue.ToString, mcdecDateXMaxValue.ToString)
                Return False
            End If

            'DateY is an optional D(18,8) field with valid values 0 - 1.
            'Validate if not missing but value outside range.
            If mdecDateY < mcdecDateYMinValue Or mdecDateY > mcdecDateYMaxValue Then
                Call glbError.SetError(4752, menmFields.DateY, "DateY", mcdecDateYMinValue.ToString, mcdecDateYMaxValue.ToString)
                Return False
            End If

            'CustomerInformationX is an optional D(18,8) field with valid values 0 - 1.
            'Validate if not missing but value outside range.
            If mdecCustomerInformationX < mcdecCustomerInformationXMinValue Or mdecCustomerInformationX > mcdecCustomerInformationXMaxValue Then
                Call glbError.SetError(4752, menmFields.CustomerInformationX, "CustomerInformationX", mcdecCustomerInformationXMinValue.ToString, mcdecCustomerInformationXMaxValue.ToString)
                Return False
            End If

            'CustomerInformationY is an optional D(18,8) field with valid values 0 - 1.
            'Validate if not missing but value outside range.
            If mdecCustomerInformationY < mcdecCustomerInformationYMinValue Or mdecCustomerInformationY > mcdecCustomerInformationYMaxValue Then
                ' This is the last position checked. A template with several out-of-range
                ' positions reports only the first in this order, for example CompanyLogoX before
                ' DateY.
                Call glbError.SetError(4752, menmFields.CustomerInformationY, "CustomerInformationY", mcdecCustomerInformationYMinValue.ToString, mcdecCustomerInformationYMaxValue.ToString)
                Return False
            End If

            'InvoiceMessage1 is a non-null VC78 field, therefore validate for min and/or max length.
            If Len(mstrInvoiceMessage1) > mcintInvoiceMessage1MaxLength Then
                ' Messages are checked one at a time, each first for length over 78. A trimmed
                ' 79-character line fails here with the too-long code.
                Call glbError.SetError(3014, menmFields.InvoiceMessage1, "InvoiceMessage1", "", "")
                Return False
            End If
            If Len(mstrInvoiceMessage1) < mcintInvoiceMessage1MinLength Then
                Call glbError.SetError(4751, menmFields.InvoiceMessage1, "InvoiceMessage1", "", "")
                Return False
            End If

            'InvoiceMessage2 is a non-null VC78 field, therefore validate for min and/or max length.
            If Len(mstrInvoiceMessage2) > mcintInvoiceMessage2MaxLength Then
                Call glbError.SetError(3014, menmFields.InvoiceMessage2, "InvoiceMessage2", "", "")
                Return False
            End If
            If Len(mstrInvoiceMessage2) < mcintInvoiceMessage2MinLength Then
                Call glbError.SetError(4751, menmFields.InvoiceMessage2, "InvoiceMessage2", "", "")
                Return False
            End If

            'InvoiceMessage3 is a non-null VC78 field, therefore validate for min and/or max length.
            If Len(mstrInvoiceMessage3) > mcintInvoiceMessage3MaxLength Then
                Call glbError.SetError(3014, menmFields.InvoiceMessage3, "InvoiceMessage3", "", "")
                Return False
            End If
            If Len(mstrInvoiceMessage3) < mcintInvoiceMessage3MinLength Then
                Call glbError.SetError(4751, menmFields.InvoiceMessage3, "InvoiceMessage3", "", "")
                Return False
            End If

            'CompanyLogoScale is a non-null field with valid values 1 - 300.
            'Validate for missing or invalid value.
            If mintCompanyLogoScale < mcintCompanyLogoScaleMinValue Or mintCompanyLogoScale > mcintCompanyLogoScaleMaxValue Then
                ' The last local rule. A value of 0, which the default constructor leaves, fails
                ' here, and the message carries the bounds 1 and 300.
                Call glbError.SetError(4752, menmFields.CompanyLogoScale, "CompanyLogoScale", mcintCompanyLogoScaleMinValue.ToString, mcintCompanyLogoScaleMaxValue.ToString)
                Return False
            End If

            'Validate that no other record (different RowID) already exists with this InvoiceTemplateName.
            objclsGXInvoiceTemplatesCompare = prvGXInvoiceTemplates.GetByInvoiceTemplateName(mstrInvoiceTemplateName)
            ' Gives 0 when no record has the name or the found record is this one (same RowID),
            ' and 1 otherwise. For example, saving record A under its own name finds A and passes.
            ' A new record with an empty RowID whose name matches A also finds A, but A's RowID
            ' differs from the empty string, so it fails with 4876.
            intcomparison = If(objclsGXInvoiceTemplatesCompare Is Nothing OrElse objclsGXInvoiceTemplatesCompare.RowID = mstrRowID, 0, 1)
            If intcomparison <> 0 Then
                Call glbError.SetError(4876, menmFields.InvoiceTemplateName, "InvoiceTemplateName", "", "")
                Return False
            End If

            ' Reached only when every check above passed; this method records no error on this
            ' path.
            Return True

        End Function

        ''' <summary>
        ''' Checks that the record still exists and that no preference rows refer to it, returning
        ''' False with an error recorded at the first failure. Both lookups use
        ''' mstrInvoiceTemplateID, so that field must be set before calling; RowID is not consulted.
        ''' </summary>
        Protected Function IsValidForDeleteGen() As Boolean

            'Validate existence of the record to delete.
            If prvGXInvoiceTemplates.Exists(mstrInvoiceTemplateID) = False Then
                ' A missing record stops validation here, before the Preferences count is queried.
                Call glbError.SetError(3017, "", "", "")
                Return False
            End If

            'Child table existence checks
            If prvGXPreferences.CountByInvoiceTemplateID(mstrInvoiceTemplateID) > 0 Then
                ' Any count above zero blocks the delete. The Preferences table description from
                ' mgrDbCommon is passed as the message text, so the error names the table that
                ' still refers to this template.
                Call glbError.SetError(3016, menmFields.InvoiceTemplateID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Preferences), "", "")
                Return False
            End If

            Return True

        End Function

#End Region

#Region "Constructors etc."

        ''' <summary>
        ''' The list key is InvoiceTemplateID, not RowID or the name, so two items whose
        ''' InvoiceTemplateID is empty produce the same key.
        ''' </summary>
        Public Function GetListKey() As String

            'Return the list key for the item
            GetListKey = mstrInvoiceTemplateID

        End Function

        Public Function Clone() As clsGXInvoiceTemplates
            ' MemberwiseClone copies field values one for one. Strings cannot be changed in place,
            ' but the clone shares the logo array with the original, so a change to its bytes in
            ' one shows in the other.
            Return CType(Me.MemberwiseClone, clsGXInvoiceTemplates)
        End Function

        ''' -----------------------------------------------------------------------------
        ''' 
        ''' <summary>
        ''' 	Constructor with initial values.
        ''' </summary>
        ''' <param name="strInvoiceTemplateName"></param>
        ''' <param name="strInvoicePaperType"></param>
        ''' <param name="strInvoiceDateFormat"></param>
        ''' <param name="blnShowCompanyLogo"></param>
        ''' <param name="blnShowBusinessInformation"></param>
        ''' <param name="blnShowGSTNumber"></param>
        ''' <param name="blnShowInvoiceNumber"></param>
        ''' <param name="blnShowBorder"></param>
        ''' <param name="blnShowUnitPrice"></param>
        ''' <param name="blnShowMessage"></param>
        ''' <param name="decCompanyLogoX"></param>
        ''' <param name="decCompanyLogoY"></param>
        ''' <param name="decBusinessInformationX"></param>
        ''' <param name="decBusinessInformationY"></param>
        ''' <param name="decGSTNumberX"></param>
        ''' <param name="decGSTNumberY"></param>
        ''' <param name="decInvoiceNumberX"></param>
        ''' <param name="decInvoiceNumberY"></param>
        ''' <param name="decInvoiceLabelX"></param>
        ''' <param name="decInvoiceLabelY"></param>
        ''' <param name="decDateX"></param>
        ''' <param name="decDateY"></param>
        ''' <param name="decCustomerInformationX"></param>
        ''' <param name="decCustomerInformationY"></param>
        ''' <param name="strInvoiceMessage1"></param>
        ''' <param name="strInvoiceMessage2"></param>
        ''' <param name="strInvoiceMessage3"></param>
        ''' <param name="intCompanyLogoScale"></param>
        ''' <param name="bytCompanyLogo"></param>
        ''' <remarks>
        ''' </remarks>
        ''' -----------------------------------------------------------------------------
        Public Sub New(ByVal strInvoiceTemplateName As String, ByVal strInvoicePaperType As String, ByVal strInvoiceDateFormat As String, ByVal blnShowCompanyLogo As Boolean, ByVal blnShowBusinessInformation As Boolean, ByVal blnShowGSTNumber As Boolean, ByVal blnShowInvoiceNumber As Boolean, ByVal blnShowBorder As Boolean, ByVal blnShowUnitPrice As Boolean, ByVal blnShowMessage As Boolean,
                       ByVal decCompanyLogoX As Decimal, ByVal decCompanyLogoY As Decimal, ByVal decBusinessInformationX As Decimal, ByVal decBusinessInformationY As Decimal, ByVal decGSTNumberX As Decimal, ByVal decGSTNumberY As Decimal, ByVal decInvoiceNumberX As Decimal, ByVal decInvoiceNumberY As Decimal, ByVal decInvoiceLabelX As Decimal, ByVal decInvoiceLabelY As Decimal, ByVal decDateX As Decimal, ByVal decDateY As Decimal, ByVal decCustomerInformationX As Decimal, ByVal decCustomerInformationY As Decimal, ByVal strInvoiceMessage1 As String, ByVal strInvoiceMessage2 As String, ByVal strInvoiceMessage3 As String, ByVal intCompanyLogoScale As Integer, ByVal bytCompanyLogo() As Byte)
            ' Fills each field straight from the arguments, storing values as passed. The
            ' trimming, Nothing handling and rounding of the property setters are not applied
            ' here. A name with surrounding spaces, or a position with more than eight decimals,
            ' stays that way until it is reassigned through a property. RowID and
            ' InvoiceTemplateID stay empty.
            MyBase.New()

            'Initialise private members
            mstrRowID = String.Empty
            mstrInvoiceTemplateID = String.Empty
            ' Only RowID and InvoiceTemplateID keep these empty defaults. The name and message
            ' fields are replaced below by the arguments, so a Nothing argument leaves the field
            ' Nothing.
            mstrInvoiceTemplateName = String.Empty
            mstrInvoiceMessage1 = String.Empty
            mstrInvoiceMessage2 = String.Empty
            mstrInvoiceMessage3 = String.Empty

            'Set initial values as passed from calling procedure
            mstrInvoiceTemplateName = strInvoiceTemplateName
            mstrInvoicePaperType = strInvoicePaperType
            mstrInvoiceDateFormat = strInvoiceDateFormat
            mblnShowCompanyLogo = blnShowCompanyLogo
            mblnShowBusinessInformation = blnShowBusinessInformation
            mblnShowGSTNumber = blnShowGSTNumber
            mblnShowInvoiceNumber = blnShowInvoiceNumber
            mblnShowBorder = blnShowBorder
            mblnShowUnitPrice = blnShowUnitPrice
            mblnShowMessage = blnShowMessage
            mdecCompanyLogoX = decCompanyLogoX
            mdecCompanyLogoY = decCompanyLogoY
            mdecBusinessInformationX = decBusinessInformationX
            mdecBusinessInformationY = decBusinessInformationY
            mdecGSTNumberX = decGSTNumberX
            mdecGSTNumberY = decGSTNumberY
            mdecInvoiceNumberX = decInvoiceNumberX
            mdecInvoiceNumberY = decInvoiceNumberY
            mdecInvoiceLabelX = decInvoiceLabelX
            mdecInvoiceLabelY = decInvoiceLabelY
            mdecDateX = decDateX
            mdecDateY = decDateY
            mdecCustomerInformationX = decCustomerInformationX
            mdecCustomerInformationY = decCustomerInformationY
            mstrInvoiceMessage1 = strInvoiceMessage1
            mstrInvoiceMessage2 = strInvoiceMessage2
            mstrInvoiceMessage3 = strInvoiceMessage3
            mintCompanyLogoScale = intCompanyLogoScale
            ' Stores the caller's array itself, so the template and the caller share the same
            ' bytes.
            mbytCompanyLogo = bytCompanyLogo

        End Sub

        ''' -----------------------------------------------------------------------------
        ''' 
        ''' <summary>
        ''' 	Default constructor.
        ''' </summary>
        ''' <remarks>
        ''' </remarks>
        ''' -----------------------------------------------------------------------------
        Public Sub New()
            ' Only the key, name and message strings get empty defaults. Paper type and date
            ' format stay Nothing, and decimals and flags take their type defaults.
            ' CompanyLogoScale is 0, which the general validation rejects until a value from 1 to
            ' 300 is set.
            MyBase.New()

            'Initial Values
            mstrRowID = String.Empty
            mstrInvoiceTemplateID = String.Empty
            mstrInvoiceTemplateName = String.Empty
            mstrInvoiceMessage1 = String.Empty
            mstrInvoiceMessage2 = String.Empty
            mstrInvoiceMessage3 = String.Empty

        End Sub

#End Region

#Region "Validations"

        ''' -----------------------------------------------------------------------------
        ''' 
        ''' <summary>
        ''' 	Validation for insert.
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks>
        ''' </remarks>
        ''' -----------------------------------------------------------------------------
        Public Function IsValidForInsert() As Boolean

            'Validations for insert
            'General validation 
            'PrimaryKey validation (InvoiceTemplateName).  IsValidForInsertUpdateGen will validate max length, min length, invalid and missing.
            If Me.InvoiceTemplateName = String.Empty Then
                ' An empty name is reported with its own code before any general check runs, so
                ' this case never reaches the length test inside IsValidForInsertUpdateGen.
                Call glbError.SetError(2802, "", "", "")
                Return False
            End If
            If IsValidForInsertUpdateGen() = False Then
                ' Only a duplicate-name failure on InvoiceTemplateName is translated. Every other
                ' error code from the general validation is left as it was set.
                Select Case glbError.ErrorCode
                    Case 4876
                        '14724 So report invalid and no missing as Invoice Template Name is unique and should be selected and not added.
                        If glbError.ErrorField = menmFields.InvoiceTemplateName Then
                            ' Replaces the duplicate-name code 4876 with 2803. A caller saving a
                            ' template whose name already belongs to another record therefore sees
                            ' this code instead.
                            glbError.SetError(2803, "", "", "")
                        End If
                End Select
                ' Returns False whether or not the code was translated.
                Return False
            End If

            'Insert specific validation
            'Nil

            Return True

        End Function

        ''' -----------------------------------------------------------------------------
        ''' 
        ''' <summary>
        ''' 	Validation for update.
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks>
        ''' </remarks>
        ''' -----------------------------------------------------------------------------
        Public Function IsValidForUpdate() As Boolean

            ' Update applies exactly the insert rules, including the empty-name check and the code
            ' translation. A record that keeps its own name still passes the duplicate test,
            ' because that test compares RowID.
            Return Me.IsValidForInsert

        End Function

        ''' -----------------------------------------------------------------------------
        ''' 
        ''' <summary>
        ''' 	Validation for delete.
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks>
        ''' </remarks>
        ''' -----------------------------------------------------------------------------
        Public Function IsValidForDelete() As Boolean

            'Validations
            'General validation 
            If IsValidForDeleteGen() = False Then
                ' IsValidForDeleteGen has already recorded any error, so nothing is added here.
                Return False
            End If

            'Delete specific validation
            'Nil

            Return True

        End Function

#End Region

    End Class

End Namespace
