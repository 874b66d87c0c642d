' Wraps the DevExpress font picker so the selected font is read and written as a string through
' AEValue. Every edit-value change raises the dirty and modified events. Outside the designer,
' creation applies the shared look.
Imports DevExpress.XtraEditors.FontEdit
Imports System.Windows.Forms
<Global.System.ComponentModel.ToolboxItem(True)>
Partial Public Class AEFont
    Inherits DevExpress.XtraEditors.FontEdit
    Implements IAEDirtyControl, IAEValueControlString

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        Call InitializeComponent()
        Me.EnterMoveNextControl = True
    End Sub

    ''' <summary>
    ''' DefaultValue(True) matches the constructor, so the designer serializes this property only
    ''' when it is set to False.
    ''' </summary>
    <System.ComponentModel.DefaultValue(True)>
    Public Overloads Property EnterMoveNextControl As Boolean
        Get
            EnterMoveNextControl = MyBase.EnterMoveNextControl
        End Get
        Set(value As Boolean)
            MyBase.EnterMoveNextControl = value
        End Set
    End Property

    Protected Overrides Sub OnCreateControl()
        Call MyBase.OnCreateControl()
        If Not Me.DesignMode Then
            Call BaseEditExtensions.AESetCommonLookAndFeel(Me)
        End If
    End Sub

    Private Sub ctl_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.EnabledChanged
        Call utlDevX.SetForeColor(Me)
    End Sub

    Private Sub AEFont_EditValueChanged(sender As Object, e As EventArgs) Handles MyBase.EditValueChanged
        RaiseEvent AEDirtied(Me, e)
        RaiseEvent AEModified(Me, e)
    End Sub

#Region "InterfaceImplementation"

    Public Event AEDirtied(sender As Object, e As EventArgs) Implements IAEDirtyControl.AEDirtied
    Public Event AEModified(sender As Object, e As EventArgs) Implements IAEDirtyControl.AEModified

    Public Property AEValue As String Implements IAEValueControlString.AEValue
        Get
            ' CType returns Nothing when no font is selected.
            Return CType(EditValue, String)
        End Get
        Set(value As String)
            ' Setting EditValue also triggers AEFont_EditValueChanged when the value changes, so
            ' listeners can receive each event twice.
            EditValue = value
            RaiseEvent AEDirtied(Me, New AEEventArgs("AEFont dirtied."))
            RaiseEvent AEModified(Me, New AEEventArgs("AEFont modified."))
        End Set
    End Property

#End Region

End Class
