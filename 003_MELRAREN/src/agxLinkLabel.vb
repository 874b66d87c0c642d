' LinkLabel wrapper whose agx properties forward directly to the matching base LinkLabel
' properties. The designer defaults on those properties match what the constructor sets. The
' constructor gives a transparent background, no border and top-left alignment. InitLayout then
' applies one shared Tahoma font after the base layout setup.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms

Friend Class agxLinkLabel
    Inherits LinkLabel

#Region " Properties - LinkLabel "
    <System.ComponentModel.DefaultValue("")> Public Property agxText() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            MyBase.Text = value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(False)> Public Property agxAutoSize() As Boolean
        Get
            Return MyBase.AutoSize
        End Get
        Set(ByVal value As Boolean)
            MyBase.AutoSize = value
        End Set
    End Property

    ''' <summary>
    ''' Default values are given as a type plus a string so the designer can parse them; None and
    ''' TopLeft match the constructor, so those values are not serialized.
    ''' </summary>
    <System.ComponentModel.DefaultValue(GetType(System.Windows.Forms.BorderStyle), "None")> Public Property agxBorderStyle() As System.Windows.Forms.BorderStyle
        Get
            Return MyBase.BorderStyle
        End Get
        Set(ByVal value As System.Windows.Forms.BorderStyle)
            MyBase.BorderStyle = value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(GetType(System.Drawing.ContentAlignment), "TopLeft")> Public Property agxTextAlign() As System.Drawing.ContentAlignment
        Get
            Return MyBase.TextAlign
        End Get
        Set(ByVal value As System.Drawing.ContentAlignment)
            MyBase.TextAlign = value
        End Set
    End Property

    '''<summary> Transparent background </summary>   
    <System.ComponentModel.DefaultValue(GetType(System.Drawing.Color), "Transparent")> Public Property agxBackColor() As System.Drawing.Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            MyBase.BackColor = Value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(GetType(System.Drawing.Color), "ControlText")> Public Property agxForeColor() As System.Drawing.Color
        Get
            Return MyBase.ForeColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            MyBase.ForeColor = Value
        End Set
    End Property
#End Region '/ Properties - LinkLabel

#Region " Other Stuff "
    ''' <summary>
    ''' Shared ReadOnly, so one Font object is created once for the class and reused by every label
    ''' instead of one per instance.
    ''' </summary>
    Private Shared ReadOnly mfntDefault As New System.Drawing.Font("Tahoma", 8, System.Drawing.FontStyle.Regular)

    Protected Overrides Sub InitLayout()
        ' The base setup runs first, so the font assigned next is the one left in place.
        MyBase.InitLayout()
        MyBase.Font = mfntDefault
    End Sub

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ''-- Make the background color adapt to the parent control's color
        MyBase.BackColor = Color.Transparent
        MyBase.BorderStyle = System.Windows.Forms.BorderStyle.None
        MyBase.TextAlign = ContentAlignment.TopLeft
    End Sub
#End Region '/ Other Stuff
End Class
