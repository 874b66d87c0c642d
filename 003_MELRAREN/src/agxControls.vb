' Applies a fixed look to Windows Forms group box, label, picture box and progress bar controls,
' setting fonts, borders and colors in constructors or in InitLayout. Most agx-prefixed properties
' pass straight through to the inherited property. Their DefaultValue attributes match what the
' constructors set, so the designer writes out only values that differ. agxLabelAutoSize keeps
' AutoSize off and resizes itself to its wrapped text whenever text, style, margin or size
' changes. agxLabelPath paints its own text with path ellipsis and switches the label's tooltip on
' or off through reflection.
Option Strict On

Imports C1.Win.C1Input
Imports System.Reflection

Friend Class agxGroupBox
    Inherits System.Windows.Forms.GroupBox

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' DefaultValue("") tells the designer it need not write out an empty caption; get and set go
    ''' straight to the inherited Text.
    ''' </summary>
    <ComponentModel.DefaultValue("")>
    Public Shadows Property agxText() As String
        Get
            agxText = Text
        End Get
        Set(ByVal Value As String)
            Text = Value
        End Set
    End Property

    ''' <summary>
    ''' The base InitLayout runs first, and then the Tahoma 8 regular font and flat style are
    ''' assigned, replacing whatever Font and FlatStyle the control had at that moment.
    ''' </summary>
    Protected Overrides Sub InitLayout()
        MyBase.InitLayout()
        Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        FlatStyle = System.Windows.Forms.FlatStyle.Flat
    End Sub

End Class

''' <summary>
''' Every agx property reads and writes the matching inherited property. The constructor sets the
''' same values the DefaultValue attributes name, so a label left at these defaults has none of them
''' serialized.
''' </summary>
Friend Class agxLabel
    Inherits System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <ComponentModel.DefaultValue("")>
    Public Shadows Property agxText() As String
        Get
            agxText = Text
        End Get
        Set(ByVal Value As String)
            Text = Value
        End Set
    End Property

    <ComponentModel.DefaultValue(False)>
    Public Shadows Property agxAutoSize() As Boolean
        Get
            agxAutoSize = AutoSize
        End Get
        Set(ByVal Value As Boolean)
            AutoSize = Value
        End Set
    End Property

    ''' <summary>
    ''' The designer converts the string "None" to a BorderStyle value; it has to stay in step with
    ''' the constructor, which sets BorderStyle.None.
    ''' </summary>
    <ComponentModel.DefaultValue(GetType(BorderStyle), "None")>
    Public Shadows Property agxBorderStyle As BorderStyle
        Get
            agxBorderStyle = BorderStyle
        End Get
        Set(ByVal Value As BorderStyle)
            BorderStyle = Value
        End Set
    End Property

    <ComponentModel.DefaultValue(GetType(System.Drawing.ContentAlignment), "TopLeft")>
    Public Shadows Property agxTextAlign As System.Drawing.ContentAlignment
        Get
            agxTextAlign = TextAlign
        End Get
        Set(ByVal Value As System.Drawing.ContentAlignment)
            TextAlign = Value
        End Set
    End Property

    ''' <summary>
    ''' Transparent here matches the BackColor set in New. If one changes without the other, the
    ''' designer starts writing the color out for every label.
    ''' </summary>
    <ComponentModel.DefaultValue(GetType(System.Drawing.Color), "Transparent")>
    Public Shadows Property agxBackColor As Color
        Get
            agxBackColor = BackColor
        End Get
        Set(ByVal Value As Color)
            BackColor = Value
        End Set
    End Property

    <ComponentModel.DefaultValue(GetType(System.Drawing.Color), "ControlText")>
    Public Shadows Property agxForeColor As Color
        Get
            agxForeColor = ForeColor
        End Get
        Set(ByVal Value As Color)
            ForeColor = Value
        End Set
    End Property

    ''' <summary>
    ''' Only the font is assigned here, after the base layout work; the other visual defaults come
    ''' from the constructor.
    ''' </summary>
    Protected Overrides Sub InitLayout()
        MyBase.InitLayout()
        Font = New System.Drawing.Font("Tahoma", 8.0!,
               System.Drawing.FontStyle.Regular)
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        BackColor = System.Drawing.Color.Transparent
        BorderStyle = System.Windows.Forms.BorderStyle.None
        TextAlign = System.Drawing.ContentAlignment.TopLeft
    End Sub

End Class 'agxLabel

''' <summary>
''' Fits its height to its text, wrapped at the MaximumSize width, while AutoSize stays off so the
''' base label never resizes it on its own.
''' </summary>
Public Class agxLabelAutoSize
    Inherits Label

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' True only while SetBestSize assigns Size, so the resize that assignment causes does not
    ''' start a second SetBestSize.
    ''' </summary>
    Private mblnNoReentry As Boolean = False

    ''' <summary>
    ''' The getter always reports False, and the setter passes False to the base whatever value is
    ''' given, so turning AutoSize on from code or the designer has no effect.
    ''' </summary>
    Public Overrides Property AutoSize() As Boolean
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            ' ... make sure this property is never turned *on*.
            MyBase.AutoSize = False
        End Set
    End Property

    ''' <summary>
    ''' The base handler runs first. Then, unless the resize came from SetBestSize itself, the size
    ''' is recomputed from the text.
    ''' </summary>
    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        If Not mblnNoReentry Then _
            SetBestSize()
    End Sub

    ''' <summary>
    ''' Style, margin and text changes all alter the space the text needs, so each of them
    ''' recomputes the size without checking the reentry flag.
    ''' </summary>
    Protected Overrides Sub OnStyleChanged(e As EventArgs)
        MyBase.OnStyleChanged(e)
        SetBestSize()
    End Sub

    Protected Overrides Sub OnMarginChanged(e As EventArgs)
        MyBase.OnMarginChanged(e)
        SetBestSize()
    End Sub

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        MyBase.OnTextChanged(e)
        SetBestSize()
    End Sub

    ''' <summary>
    ''' The text is inset by Margin and then by Padding. With Margin 3 and Padding 2 on every side,
    ''' it starts at (5, 5) and is 10 pixels narrower than the client area. WordBreak wraps lines to
    ''' that width.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim rcClient As New Rectangle(
            Margin.Left, Margin.Top,
            (ClientRectangle.Width - Margin.Left) - Margin.Right,
            (ClientRectangle.Height - Margin.Top) - Margin.Bottom)
        Dim rcText As New Rectangle(
            rcClient.Left + Me.Padding.Left, rcClient.Top + Me.Padding.Top,
            rcClient.Width - Me.Padding.Left - Me.Padding.Right,
            rcClient.Height - Me.Padding.Top - Me.Padding.Bottom)
        ' The base OnPaint is not called, so this is the only text drawn. The Margin subtracted
        ' above is the same Margin that SetBestSize adds back to the size.
        TextRenderer.DrawText(
            e.Graphics, Me.Text, Me.Font, rcText,
            Me.ForeColor, TextFormatFlags.WordBreak Or TextFormatFlags.TextBoxControl)
    End Sub

    ''' <summary>
    ''' Gets a Graphics from CreateGraphics, runs the worker overload with it and disposes it once
    ''' the size is set.
    ''' </summary>
    Private Sub SetBestSize()

        ' ... Create a graphics object for this control.
        Dim gfx As Graphics = CreateGraphics()

        ' ... Set the size.
        SetBestSize(gfx)

        ' ... Dispose of the graphics object.
        gfx.Dispose()
    End Sub

    ''' <summary>
    ''' szPad is the border the control draws outside its client area. The border and the margins
    ''' are taken off before the preferred size is requested and added back afterward, so only the
    ''' text area is measured against MaximumSize.
    ''' </summary>
    Private Sub SetBestSize(ByVal gfx As Graphics)

        ' ... Get area not used for text.
        Dim szPad As New Size(
            Width - ClientRectangle.Width, Height - ClientRectangle.Height)

        ' ... Don't allow calls to OnResize() until this function finishes.
        mblnNoReentry = True

        ' ... Get bounds and expand to fit text.
        Dim sz As Size = GetPreferredSize(New Size(MaximumSize.Width - szPad.Width - Margin.Left - Margin.Right, 0))

        ' ... Add padding into the size.
        sz.Width += szPad.Width + Margin.Left + Margin.Right
        ' Example: MaximumSize.Width 200, a 2-pixel border in each dimension and Margin 3 on every
        ' side give a proposed width of 200 - 2 - 6 = 192. A preferred size of 150 x 40 then
        ' becomes 158 x 48.
        sz.Height += szPad.Height + Margin.Top + Margin.Bottom

        ' ... Set new bounds.
        Size = sz

        ' ... Re-enable calls to OnResize().
        mblnNoReentry = False
    End Sub


End Class 'agxLabelAutoSize

''' <summary>
''' Keeps agxLabel's look but paints its own text, so long paths can be shortened in the middle and
''' a tooltip can be shown when the text is cut.
''' </summary>
Friend Class agxLabelPath
    Inherits agxLabel

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim flags As TextFormatFlags
        ' flags starts at zero, and PathEllipsis is added only when AutoEllipsis is on.
        If AutoEllipsis Then
            flags = TextFormatFlags.PathEllipsis
        End If

        ' The two Select Case blocks split TextAlign into its row and its column; MiddleRight, for
        ' example, gives VerticalCenter Or Right.
        Select Case TextAlign
            Case ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight
                flags = flags Or TextFormatFlags.Top
            Case ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight
                flags = flags Or TextFormatFlags.VerticalCenter
            Case ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight
                flags = flags Or TextFormatFlags.Bottom
        End Select

        Select Case TextAlign
            Case ContentAlignment.TopLeft, ContentAlignment.MiddleLeft, ContentAlignment.BottomLeft
                flags = flags Or TextFormatFlags.Left
            Case ContentAlignment.TopCenter, ContentAlignment.MiddleCenter, ContentAlignment.BottomCenter
                flags = flags Or TextFormatFlags.HorizontalCenter
            Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight
                flags = flags Or TextFormatFlags.Right
        End Select

        TextRenderer.DrawText(e.Graphics, Me.Text, Me.Font, Me.ClientRectangle, Me.ForeColor, flags)

        ' The text is measured on one line with no width limit, so b.Width is the full text width,
        ' which is then compared with the client width.
        Dim b As Size = TextRenderer.MeasureText(e.Graphics, Me.Text, Me.Font)
        ' This code enables the tooltip only if the label is not in design
        ' mode and the text can't completely fit in the label.
        If (Not Me.DesignMode) Then
            ' Looks up Label's non-public instance field named showToolTip on every paint. If it
            ' is found, the field is set so the tooltip shows only when the text is wider than the
            ' client area and AutoEllipsis is on. A lookup that returns Nothing leaves the tooltip
            ' state unchanged.
            Dim f As FieldInfo = GetType(Label).GetField("showToolTip", BindingFlags.Instance Or BindingFlags.NonPublic)
            If (f IsNot Nothing) Then
                If (b.Width > Me.ClientRectangle.Width And Me.AutoEllipsis) Then
                    f.SetValue(Me, True)
                Else
                    f.SetValue(Me, False)
                End If
            End If
        End If
    End Sub

End Class

Friend Class agxPictureBox
    Inherits System.Windows.Forms.PictureBox

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public Shadows Property agxImage() As System.Drawing.Image
        Get
            agxImage = Image
        End Get
        Set(ByVal Value As System.Drawing.Image)
            Image = Value
        End Set
    End Property

    <ComponentModel.DefaultValue(True)>
    Public Shadows Property agxEnabled() As Boolean
        Get
            agxEnabled = [Enabled]
        End Get
        Set(ByVal Value As Boolean)
            [Enabled] = Value
        End Set
    End Property

    ''' <summary>
    ''' The base runs first; then every InitLayout call gives the box a single-line border and a
    ''' transparent background.
    ''' </summary>
    Protected Overrides Sub InitLayout()
        MyBase.InitLayout()
        BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        BackColor = System.Drawing.Color.Transparent
    End Sub

End Class 'agxPictureBox

Friend Class agxProgressBar
    Inherits System.Windows.Forms.ProgressBar

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public Shadows Property agxValue() As Integer
        Get
            agxValue = Value
        End Get
        Set(ByVal Value As Integer)
            ' Me.Value is needed because the parameter named Value hides the inherited property.
            ' The base ProgressBar throws when the value lies outside Minimum to Maximum.
            Me.Value = Value
        End Set
    End Property

    <ComponentModel.DefaultValue(100)>
    Public Shadows Property agxMaximum() As Integer
        Get
            agxMaximum = Maximum
        End Get
        Set(ByVal Value As Integer)
            Maximum = Value
        End Set
    End Property

    <ComponentModel.DefaultValue(1)>
    Public Shadows Property agxStep() As Integer
        Get
            agxStep = [Step]
        End Get
        Set(ByVal Value As Integer)
            [Step] = Value
        End Set
    End Property

    ''' <summary>
    ''' Adds Step to the current value through the base PerformStep; for example, Value 40 with Step
    ''' 1 becomes 41.
    ''' </summary>
    Public Shadows Sub agxPerformStep()
        PerformStep()
    End Sub

    Protected Overrides Sub InitLayout()
        Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

End Class 'agxProgressBar

Friend Class agxSectionHeaderLabel
    Inherits Label

    <ComponentModel.DefaultValue("")>
    Public Shadows Property agxText() As String
        Get
            agxText = Text
        End Get
        Set(ByVal Value As String)
            Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Everything is set in the constructor: a bold Arial 8 caption centered on a light steel blue
    ''' strip 24 pixels high, with no border.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        BorderStyle = System.Windows.Forms.BorderStyle.None
        TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        BackColor = System.Drawing.Color.LightSteelBlue
        Height = 24
    End Sub

End Class
