''' <summary>
''' Shows a laid-out report document (Viewer1) and prints it. Shown with ShowDialog, it closes
''' with Yes once the document has been sent to the printer, which the print screens take as
''' "printed".
''' </summary>
Friend Class frmReportViewer

    Public Event Unloading()

    ''' <summary>
    ''' The report behind the document (a clone taken before its run), kept for drill-downs.
    ''' </summary>
    Private mobjReport As IAEActiveReport

    Public Sub New()
        InitializeComponent()
        btnPrint.Text = utlMsg.GetString(1424568884, "", "", "")
    End Sub

    Public Property Report As IAEActiveReport
        Get
            Return mobjReport
        End Get
        Set(value As IAEActiveReport)
            mobjReport = value
        End Set
    End Property

    ''' <summary>
    ''' True when the viewer holds a document with at least one page.
    ''' </summary>
    Public ReadOnly Property HasContent As Boolean
        Get
            Return Viewer1.Document IsNot Nothing AndAlso Viewer1.Document.Pages.Count > 0
        End Get
    End Property

    Private Sub frmReportViewer_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' A modal viewer is closed by its caller, so it is marked (Tag) and not tracked for
        ' closing with the other windows.
        If Me.Modal Then Me.Tag = Me.Modal
        glbController.RegisterReportViewer(Me)
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        If Viewer1.Print(True, prxLanguage.IsEnglish()) AndAlso Me.Modal Then
            Me.DialogResult = DialogResult.Yes
        End If
    End Sub

    Private Sub frmReportViewer_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        RaiseEvent Unloading()
    End Sub

End Class
