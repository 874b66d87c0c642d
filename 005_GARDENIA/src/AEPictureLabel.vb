' Shows a fixed-size label with a simple border, painted light steel blue with a dark gray border
' once the control is created.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.ComponentModel
Imports DevExpress.Utils

<ToolboxItem(True)> Public Class AEPictureLabel
    Inherits LabelControl

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' These values match the DefaultValue attributes below, so the designer writes out these
        ' two properties only when they are changed.
        AutoSizeMode = LabelAutoSizeMode.None
        BorderStyle = BorderStyles.Simple

    End Sub

    ''' <summary>
    ''' Redeclared only to attach this default; get and set pass straight through to the base.
    ''' </summary>
    <DefaultValue(GetType(LabelAutoSizeMode), "None")> _
    Public Overloads Property AutoSizeMode() As LabelAutoSizeMode
        Get
            Return MyBase.AutoSizeMode
        End Get
        Set(Value As LabelAutoSizeMode)
            MyBase.AutoSizeMode = Value
        End Set
    End Property

    <DefaultValue(GetType(BorderStyles), "Simple")> _
    Public Overloads Property BorderStyle() As BorderStyles
        Get
            Return MyBase.BorderStyle
        End Get
        Set(Value As BorderStyles)
            MyBase.BorderStyle = Value
        End Set
    End Property

    ''' <summary>
    ''' The colours are set after the base creation runs, so they replace any appearance colours set
    ''' earlier, for example in the designer.
    ''' </summary>
    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
        SetupControl()
    End Sub

    Private Sub SetupControl()
        Appearance.BackColor = Color.LightSteelBlue
        Appearance.BorderColor = Color.DarkGray
    End Sub

End Class
