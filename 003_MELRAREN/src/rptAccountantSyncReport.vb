''' <summary>
''' What an accountant's copy import changed (File, Import Accountant's Copy): one line per
''' synchronization log entry (clsGXSynchronizationLog.ReportLine) and, at the end, the notes the
''' accountant left for the client. frmGXSyncAccountantCopy puts the transactions report after it
''' in the same PDF.
''' </summary>
Public Class rptAccountantSyncReport

    Private mstrAccountantNotes As String = String.Empty

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The accountant's notes for the client; none leaves the closing notes section out.
    ''' </summary>
    Public Property AccountantNotes As String
        Get
            Return mstrAccountantNotes
        End Get
        Set(value As String)
            mstrAccountantNotes = If(value, String.Empty)
        End Set
    End Property

    Private Sub SetGUIStrings()
        ' The import dialog's caption, and the caption of the accountant's notes dialog.
        lblReportHeader.Text = utlMsg.GetString(-61098937, "", "", "")
        lblAccountantNotes.Text = utlMsg.GetString(-168157382, "", "", "")
    End Sub

    Private Sub rptAccountantSyncReport_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        SetGUIStrings()
        ' Half-inch margins leave 7.5 inches for the 7.46875-inch print width.
        Me.PageSettings.Margins.Top = 0.5
        Me.PageSettings.Margins.Bottom = 0.5
        Me.PageSettings.Margins.Left = 0.5
        Me.PageSettings.Margins.Right = 0.5
        txtAccountantNotes.Text = mstrAccountantNotes
    End Sub

    Private Sub ReportFooter1_Format(sender As Object, e As EventArgs) Handles ReportFooter1.Format
        ReportFooter1.Visible = mstrAccountantNotes.Length > 0
    End Sub

End Class
