''' <summary>
''' Wraps the DevExpress radio group so that any change of the selected item raises the dirty and
''' modified events. Its caption is kept trimmed of surrounding whitespace. SetupControl runs on
''' creation, even in the designer, and again whenever AEGrowDirection is set. It applies the shared
''' look and re-trims Text.
''' </summary>
<Global.System.ComponentModel.ToolboxItem(True)>
Public Class AERadioEdit
    Inherits DevExpress.XtraEditors.RadioGroup
    Implements IAEDirtyControl, IAEValueControlBoolean

#Region "Class Level Fields"
    Private mintAEGrowDirection As menmGrowDirection = menmGrowDirection.Horizontal

    Public Enum menmGrowDirection
        Horizontal
        Vertical
    End Enum
#End Region

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        Call InitializeComponent()
    End Sub

#Region "Properties"
    <System.ComponentModel.Category("AgExpert"),
     System.ComponentModel.Description("Grow direction."),
     System.ComponentModel.DefaultValue(GetType(menmGrowDirection), "Horizontal")>
    Public Property AEGrowDirection() As menmGrowDirection
        Get
            AEGrowDirection = mintAEGrowDirection
        End Get
        Set(ByVal value As menmGrowDirection)
            mintAEGrowDirection = value
            Call SetupControl()
        End Set
    End Property

    ''' <summary>
    ''' Every caption write passes through CleanCaption, so " Yes " is stored as "Yes".
    ''' </summary>
    Public Overrides Property Text() As String
        Get
            Text = MyBase.Text
        End Get
        Set(value As String)
            MyBase.Text = CleanCaption(value)
        End Set
    End Property
#End Region

    Protected Overrides Sub OnCreateControl()
        Call MyBase.OnCreateControl()
        Call SetupControl()
    End Sub

    Private Sub SetupControl()
        Call BaseEditExtensions.AESetCommonLookAndFeel(Me)
        ' This assignment goes through the Text override, so the value is trimmed twice with the
        ' same result.
        Me.Text = CleanCaption(Me.Text)
    End Sub

    ''' <summary>
    ''' Trim calls a method on strValue, so a Nothing caption throws here.
    ''' </summary>
    Private Function CleanCaption(ByVal strValue As String) As String
        ' Ensure whitespace wasn't input at the end of the caption.
        CleanCaption = strValue.Trim
    End Function

#Region "EventHandlers"
    Private Sub Control_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.EditValueChanged
        RaiseEvent AEDirtied(Me, e)
        RaiseEvent AEModified(Me, e)
    End Sub
#End Region

#Region "InterfaceImplementation"

    Public Event AEDirtied(sender As Object, e As EventArgs) Implements IAEDirtyControl.AEDirtied
    Public Event AEModified(sender As Object, e As EventArgs) Implements IAEDirtyControl.AEModified

    ''' <summary>
    ''' The getter returns True whatever item is selected. The setter leaves the selection unchanged
    ''' and only raises both events with their message texts.
    ''' </summary>
    Public Property AEValue As Boolean Implements IAEValueControlBoolean.AEValue
        Get
            Return True
        End Get
        Set(value As Boolean)
            RaiseEvent AEDirtied(Me, New AEEventArgs("AECheckEdit dirtied."))
            RaiseEvent AEModified(Me, New AEEventArgs("AECheckEdit modified."))
        End Set
    End Property
#End Region

End Class
