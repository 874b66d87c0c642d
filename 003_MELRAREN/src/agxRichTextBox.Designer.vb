Partial Class agxRichTextBox
    ''' <summary> Required designer variable. </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary> Clean up any resources being used. </summary>
    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region " Component Designer generated code "

    ''' <summary> Required method for Designer support - do not modify the contents of this method with the code editor. </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

#End Region

End Class
