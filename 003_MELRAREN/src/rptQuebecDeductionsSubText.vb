' Prints a string one character per fixed-width label, for use as a subreport. The constructor
' stores the string and character width and gathers the ten designer labels in order. The detail
' Format handler then sizes the report, fills one label per character and drops the unused labels
' from the list.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Document.Section

Public Class rptQuebecDeductionsSubText

    Private mstrValue As String
    Private msngCharWidth As Single = mcsngDefaultCharWidth
    Private mlstLabels As List(Of GrapeCity.ActiveReports.SectionReportModel.Label)
    Private mintLabelCount As Integer

    Private Const mcsngDefaultCharWidth As Single = 0.12

    Public ReadOnly Property TotalWidth As Single
        Get
            ' With the default 0.12 and ten labels this is 1.2, whatever the string's length.
            Return mintLabelCount * msngCharWidth
        End Get
    End Property

    Public Sub New(strValue As String, Optional sngCharWidth As Single = mcsngDefaultCharWidth)
        InitializeComponent()

        mstrValue = strValue
        msngCharWidth = sngCharWidth
        InitLabels()
    End Sub

    Private Sub InitLabels()
        mlstLabels = New List(Of GrapeCity.ActiveReports.SectionReportModel.Label)
        mlstLabels.Add(lbl1)
        mlstLabels.Add(lbl2)
        mlstLabels.Add(lbl3)
        mlstLabels.Add(lbl4)
        mlstLabels.Add(lbl5)
        mlstLabels.Add(lbl6)
        mlstLabels.Add(lbl7)
        mlstLabels.Add(lbl8)
        mlstLabels.Add(lbl9)
        mlstLabels.Add(lbl10)

        mintLabelCount = mlstLabels.Count
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Me.PrintWidth = Me.TotalWidth

        For I As Integer = 0 To mlstLabels.Count - 1
            If I <= mstrValue.Length - 1 Then
                ' Labels sit side by side, so with width 0.12 the third character starts at 0.24.
                mlstLabels(I).Left = msngCharWidth * I
                mlstLabels(I).Width = msngCharWidth
                mlstLabels(I).Text = mstrValue.Substring(I, 1)
            Else
                Exit For
            End If
        Next

        ' For a three-character string this runs seven times and leaves the first three labels; it
        ' does not run when the string has ten or more characters.
        For I As Integer = mstrValue.Length To mlstLabels.Count - 1
            mlstLabels.RemoveAt(mlstLabels.Count - 1)
        Next
    End Sub

End Class
