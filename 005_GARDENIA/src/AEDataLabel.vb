' A DevExpress label whose alignment, padding and wrapping come from a chosen special type. The
' constructor defaults the type to Left, turns off auto sizing and gives the label a simple
' border. The shadowed AutoSizeMode and BorderStyle properties carry matching DefaultValue
' attributes, so the designer treats those settings as defaults rather than storing them. Nothing
' visual changes when AESpecialType is set; the type is applied only when AEInitialize runs. A
' type changed after that call has no effect until AEInitialize is called again.
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports System.ComponentModel


<ToolboxItem(True)> Public Class AEDataLabel
    Inherits DevExpress.XtraEditors.LabelControl
    Implements IAEInitControl

    Public Enum menmSpecialTypes
        Left
        Center
        Right
        Block
        None
        FormattedString
        MonetaryAmounts
        gxCurrency
        MultilineLabel
    End Enum

    Private mintAESpecialType As menmSpecialTypes

    ''' <summary>
    ''' Light grey border colour, applied by SetupControl whatever the special type.
    ''' </summary>
    Private mcolReadOnlyBorder As Drawing.Color = Drawing.Color.FromArgb(198, 198, 198)

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows.Forms Form Designer.
        InitializeComponent()

        Me.mintAESpecialType = menmSpecialTypes.Left

        MyBase.AutoSizeMode = LabelAutoSizeMode.None
        MyBase.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple

    End Sub

    <DefaultValue(GetType(LabelAutoSizeMode), "None")>
    Public Shadows Property AutoSizeMode() As LabelAutoSizeMode
        Get
            Return MyBase.AutoSizeMode
        End Get
        Set(ByVal Value As LabelAutoSizeMode)
            MyBase.AutoSizeMode = Value
        End Set
    End Property

    <DefaultValue(GetType(Controls.BorderStyles), "Simple")>
    Public Shadows Property BorderStyle() As Controls.BorderStyles
        Get
            Return MyBase.BorderStyle
        End Get
        Set(ByVal Value As Controls.BorderStyles)
            MyBase.BorderStyle = Value
        End Set
    End Property

    <Category("TorvaVex"), _
    DefaultValue(GetType(menmSpecialTypes), "Left"), _
    Description("A special type.")>
    Public Property AESpecialType() As menmSpecialTypes
        Get
            Return Me.mintAESpecialType
        End Get
        Set(ByVal Value As menmSpecialTypes)
            Me.mintAESpecialType = Value
        End Set
    End Property

    ''' <summary>
    ''' The common look and feel runs first, so SetupControl's colours and alignment win wherever
    ''' both set the same property. It always returns True, so callers get no failure signal from
    ''' here.
    ''' </summary>
    Public Function AEInitialize() As Boolean Implements IAEInitControl.AEInitialize

        AESetCommonLookAndFeel(Me)

        SetupControl()

        Return True

    End Function

    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
    End Sub


    Private Sub SetupControl()

        ' These three colours are set for every type. None, FormattedString, MonetaryAmounts,
        ' gxCurrency and MultilineLabel have no case below, so they get only these colours and
        ' keep whatever alignment and padding they already had.
        Appearance.BackColor = Drawing.Color.Transparent
        Appearance.BorderColor = mcolReadOnlyBorder
        Appearance.ForeColor = Drawing.Color.Black

        ' Block never sets HAlignment. An alignment from an earlier Center or Right call
        ' stays in place.
        Select Case Me.mintAESpecialType

            Case menmSpecialTypes.Left

                Appearance.TextOptions.HAlignment = HorzAlignment.Near
                ' Left and Right use the same 3-pixel side padding and differ only in alignment.
                ' Center drops all padding so the text centres on the full width.
                Me.Padding = New Padding(3, 0, 3, 0)

            Case menmSpecialTypes.Center

                Appearance.TextOptions.HAlignment = HorzAlignment.Center
                Me.Padding = New Padding(0, 0, 0, 0)

            Case menmSpecialTypes.Right

                Appearance.TextOptions.HAlignment = HorzAlignment.Far
                Me.Padding = New Padding(3, 0, 3, 0)

            Case menmSpecialTypes.Block

                Appearance.TextOptions.WordWrap = WordWrap.Wrap
                Appearance.TextOptions.VAlignment = VertAlignment.Top

                ' Block is the only type that pads the top and bottom, which suits the
                ' top-aligned, wrapped text.
                Me.Padding = New Padding(3, 3, 3, 3)

        End Select

    End Sub

End Class
