' Prints a string one character per label, using up to ten designer labels laid side by side at a
' fixed width each. The constructor fixes the value and the character width, then collects the
' labels; the Detail1 Format handler places them and sets the print width. The total width comes
' from the label count taken at construction, not from the string's length.
Option Explicit On
Option Strict On

Public Class rptRL1Summary_SubText
    Private mstrValue As String
    Private msngCharWidthInInches As Single = 0.1
    Private mlstLabels As List(Of GrapeCity.ActiveReports.SectionReportModel.Label)
    Private mintLabelCount As Integer

    Public ReadOnly Property TotalWidth As Single
        Get
            ' With the default of 0.1 inch and ten labels this gives 1.0 inch, even for a short
            ' string.
            Return mintLabelCount * msngCharWidthInInches
        End Get
    End Property

    Public Sub New(ByVal strValue As String, Optional ByVal sngCharWidthInInches As Single = 0.1)
        InitializeComponent()
        mstrValue = strValue
        msngCharWidthInInches = sngCharWidthInInches
        InitLabels()
    End Sub

    Private Sub InitLabels()
        mlstLabels = New List(Of GrapeCity.ActiveReports.SectionReportModel.Label)(New GrapeCity.ActiveReports.SectionReportModel.Label() {Me.lbl1, Me.lbl2, Me.lbl3, Me.lbl4, Me.lbl5, Me.lbl6, Me.lbl7, Me.lbl8, Me.lbl9, Me.lbl10})
        mintLabelCount = mlstLabels.Count
    End Sub


    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Me.PrintWidth = TotalWidth
        For intIndex As Integer = 0 To mlstLabels.Count - 1
            ' Only the first ten characters of a longer string are shown.
            If intIndex > mstrValue.Length - 1 Then Exit For
            ' Each label sits one character width further right, so index 3 at 0.1 inch starts at
            ' 0.3.
            mlstLabels(intIndex).Left = msngCharWidthInInches * intIndex
            mlstLabels(intIndex).Width = msngCharWidthInInches
            mlstLabels(intIndex).Text = mstrValue.Substring(intIndex, 1)
        Next

        ' For "ABC" this runs for indexes 3 to 9, which is seven removals from the end, leaving
        ' three labels in the list.
        For intIndex As Integer = mstrValue.Length To mlstLabels.Count - 1
            mlstLabels.RemoveAt(mlstLabels.Count - 1)
        Next
    End Sub

End Class
