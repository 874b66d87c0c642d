''' <summary>
''' An amount on the Quebec deductions form drawn one digit per box, with a gap for the decimal
''' point (the number twin of rptQuebecDeductionsSubText). Callers right-align it on TotalWidth.
''' </summary>
Public Class rptQuebecDeductionsSubNumber

    Private mdecValue As Decimal
    Private msngDigitWidth As Single
    Private msngDecimalWidth As Single
    Private mstrDollars As String
    Private mstrCents As String
    Private mlstLabels As List(Of GrapeCity.ActiveReports.SectionReportModel.Label)

    ''' <summary>
    ''' The printed width: one digit width per character (sign and dollars, then two cents) plus
    ''' the decimal gap. For example, 1234.56 at 0.1 and 0.18 gives 6 × 0.1 + 0.18 = 0.78 inch.
    ''' </summary>
    Public ReadOnly Property TotalWidth As Single
        Get
            Return (mstrDollars.Length + mstrCents.Length) * msngDigitWidth + msngDecimalWidth
        End Get
    End Property

    Public Sub New(ByVal decValue As Decimal, ByVal sngDigitWidth As Single, ByVal sngDecimalWidth As Single)
        InitializeComponent()
        mdecValue = decValue
        msngDigitWidth = sngDigitWidth
        msngDecimalWidth = sngDecimalWidth

        ' Rounded to cents; the separator is not printed, its place is the gap.
        Dim strValue As String = Math.Round(decValue, 2).ToString("0.00", Globalization.CultureInfo.InvariantCulture)
        mstrDollars = strValue.Substring(0, strValue.Length - 3)
        mstrCents = strValue.Substring(strValue.Length - 2)

        mlstLabels = New List(Of GrapeCity.ActiveReports.SectionReportModel.Label)(New GrapeCity.ActiveReports.SectionReportModel.Label() {lbl1, lbl2, lbl3, lbl4, lbl5, lbl6, lbl7, lbl8, lbl9, lbl10, lbl11, lbl12})
        ' The dollars keep their last digits when there are more than the boxes can hold.
        Dim intDollarBoxes As Integer = mlstLabels.Count - mstrCents.Length
        If mstrDollars.Length > intDollarBoxes Then mstrDollars = mstrDollars.Substring(mstrDollars.Length - intDollarBoxes)
    End Sub

    ''' <summary>
    ''' Dollars from the left edge one digit per box, the decimal gap, then the two cents; unused
    ''' boxes stay empty.
    ''' </summary>
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Me.PrintWidth = TotalWidth
        Dim strDigits As String = mstrDollars & mstrCents
        For intIndex As Integer = 0 To mlstLabels.Count - 1
            If intIndex < strDigits.Length Then
                Dim sngLeft As Single = msngDigitWidth * intIndex
                If intIndex >= mstrDollars.Length Then sngLeft += msngDecimalWidth
                mlstLabels(intIndex).Left = sngLeft
                mlstLabels(intIndex).Width = msngDigitWidth
                mlstLabels(intIndex).Text = strDigits.Substring(intIndex, 1)
            Else
                mlstLabels(intIndex).Text = String.Empty
                mlstLabels(intIndex).Visible = False
            End If
        Next
    End Sub

End Class
