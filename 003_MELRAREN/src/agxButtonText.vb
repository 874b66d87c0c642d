' Flat, link-styled button that underlines its text, switches to a highlight color and shows a
' hand cursor while the pointer is over it, then restores the normal look when the pointer leaves.
' The constructor runs before InitLayout, so the flat style and layout set in InitLayout replace
' the System style chosen in the constructor. Clicks are raised again as agxClick, and the agx
' properties pass straight through to the base Enabled and Text. The two fonts belong to each
' instance and are released when the button is disposed.
Imports System.Windows.Forms

Friend Class agxButtonText
    Inherits C1.Win.C1Input.C1Button

    Public Sub New()
        MyBase.New()

        'This call is required by the Win Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call)
        MyBase.FlatStyle = FlatStyle.System
    End Sub

#Region " Properties - ButtonBase "
    ''' <summary>
    ''' DefaultValue tells the designer not to write the value when it is True; the getter and
    ''' setter only forward to the base Enabled.
    ''' </summary>
    <System.ComponentModel.DefaultValue(True)> _
    Public Property agxEnabled() As Boolean
        Get
            Return MyBase.Enabled
        End Get
        Set(ByVal Value As Boolean)
            MyBase.Enabled = Value
        End Set
    End Property

    ''' <summary>
    ''' An empty string is the designer default, so empty text is not serialized.
    ''' </summary>
    <System.ComponentModel.DefaultValue("")> _
    Public Property agxText() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal Value As String)
            MyBase.Text = Value
        End Set
    End Property
#End Region '/ Properties - ButtonBase

#Region " Events "
    Public Event agxClick(ByVal sender As Object, ByVal e As System.EventArgs)

#Region " Button "
    '******************************************************************************
    'Description:  handles the clicking of the button
    'Parameters: none
    '
    'Returns:	 none    
    '******************************************************************************
    Private Sub agxButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        ' Passes on the original sender and arguments, so handlers of agxClick receive the same
        ' values as Click handlers.
        RaiseEvent agxClick(sender, e)

    End Sub
#End Region '/ Button 

#Region " Mouse Events "
    ''' <summary>
    ''' The normal color has the same components as the ForeColor set in InitLayout, so MouseLeave
    ''' returns the text to its starting color.
    ''' </summary>
    Private mcolTextNormal As Color = Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(48, Byte), Integer))
    Private mcolTextHighlight As Color = Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
    Private mfntTextNormal As Font = New Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Private mfntTextHighlight As Font = New Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Underline)

    Private Sub Me_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        ' The handler is bound with Handles Me, so sender is this button and the cast targets it.
        CType(sender, C1.Win.C1Input.C1Button).ForeColor = mcolTextHighlight
        CType(sender, C1.Win.C1Input.C1Button).Font = mfntTextHighlight
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub Me_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        CType(sender, C1.Win.C1Input.C1Button).ForeColor = mcolTextNormal
        CType(sender, C1.Win.C1Input.C1Button).Font = mfntTextNormal
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Each instance creates its own two fonts in field initializers, so they are released here
    ''' rather than shared between buttons.
    ''' </summary>
    Private Sub Me_DisposedFonts(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        mfntTextNormal.Dispose()
        mfntTextHighlight.Dispose()
    End Sub

#End Region '/ Mouse Events

#End Region '/ Events

#Region " Other Stuff "
    Protected Overrides Sub InitLayout()
        MyBase.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        MyBase.BackColor = System.Drawing.Color.Transparent
        MyBase.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(144, Byte), Integer))
        MyBase.FlatAppearance.BorderSize = 0
        MyBase.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        MyBase.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        MyBase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        ' Uses mfntTextNormal, so the font before the first hover
        ' equals the font restored on mouse leave.
        MyBase.Font = mfntTextNormal
        MyBase.ForeColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(48, Byte), Integer))
        MyBase.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        MyBase.ImageIndex = 0
        MyBase.Margin = New System.Windows.Forms.Padding(0)
        MyBase.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        MyBase.Size = New System.Drawing.Size(328, 44)
        MyBase.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        MyBase.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        MyBase.UseVisualStyleBackColor = False
        MyBase.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Black
    End Sub
#End Region '/ Other Stuff 
End Class
