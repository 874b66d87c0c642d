Friend Class agxToolbar

    Protected Overrides Sub InitLayout()
        MyBase.AutoSize = False
        MyBase.Border.Style = C1.Win.C1Command.BorderStyleEnum.Solid
        MyBase.Dock = System.Windows.Forms.DockStyle.Top
        MyBase.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular)
        MyBase.Movable = False
        ' Only the height is fixed at 27; the width stays as is because top docking sets it to the
        ' parent's width.
        MyBase.Size = New System.Drawing.Size(MyBase.Width, 27)
        MyBase.Text = String.Empty
        MyBase.VisualStyle = C1.Win.C1Command.VisualStyle.Office2003
        MyBase.Border.Width = 1
        MyBase.Border.LeftEdge = False
        MyBase.Border.RightEdge = False
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub

End Class
