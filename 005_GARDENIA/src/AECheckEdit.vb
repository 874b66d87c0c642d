' Wraps a DevExpress check box so that its caption is trimmed, its width and wrapping follow a
' grow direction, and its value is exposed as a Boolean with dirty and modified notifications.
' SetupControl applies the layout when the control is created and again whenever AEGrowDirection
' changes. Each change of EditValue raises AEDirtied and then AEModified. AEValue raises the pair
' itself when the assigned value equals the current one, so each assignment produces one pair of
' events.
Option Explicit On
Option Infer Off
Option Strict On

Imports DevExpress.Utils
Imports System.ComponentModel

<ToolboxItem(True)> Public Partial Class AECheckEdit
    Inherits DevExpress.XtraEditors.CheckEdit
    Implements GARDENIA.IAEDirtyControl, GARDENIA.IAEValueControlBoolean

#Region "Constructors"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Horizontal matches the DefaultValue attribute on AEGrowDirection, so the designer
        ' serialises only the other directions.
        Me.mintAEGrowDirection = AECheckEdit.menmGrowDirection.Horizontal
    End Sub

#End Region

#Region " Grow property "

    Public Enum menmGrowDirection
        Horizontal = 0
        Vertical = 1
        Up = 2
        Left = 3
    End Enum

    Private mintAEGrowDirection As menmGrowDirection

    <Category("TorvaVex"), Description("Grow direction."), DefaultValue(GetType(menmGrowDirection), "Horizontal")> _
    Public Property AEGrowDirection() As menmGrowDirection
        Get
            Return mintAEGrowDirection
        End Get
        Set(ByVal value As menmGrowDirection)
            mintAEGrowDirection = value
            ' Reapplies the layout at once, so a change made at design time or run time takes
            ' effect on the existing control.
            SetupControl()
        End Set
    End Property

    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            MyBase.Text = CleanCaption(value)
        End Set
    End Property

#End Region

#Region " Overrides "

    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
        SetupControl()
    End Sub

#End Region

#Region " Setup "

    Private Sub SetupControl()
        Text = CleanCaption(Me.Text)
        ' Only Horizontal lets the width follow the caption; Vertical, Up and Left all fix the
        ' width and rely on the word wrap set below.
        If mintAEGrowDirection = menmGrowDirection.Horizontal Then
            Properties.AutoWidth = True
        Else
            Properties.AutoWidth = False
        End If
        Properties.Appearance.Options.UseTextOptions = True
        Properties.Appearance.TextOptions.WordWrap = WordWrap.Wrap

        Properties.FullFocusRect = True

    End Sub

    Private Function CleanCaption(ByVal strValue As String) As String

        Return strValue.Trim

    End Function

#End Region

#Region "  IAEValueControlBoolean"

    Public Sub AESetValueQuiet(ByVal blnValue As Boolean)
        EditValue = blnValue
    End Sub

    Private Sub Control_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.EditValueChanged
        RaiseEvent AEDirtied(Me, e)
        RaiseEvent AEModified(Me, e)
    End Sub

#End Region

#Region " IAEDirtyControl "

    Public Event AEDirtied As IAEDirtyControl.AEDirtiedEventHandler Implements IAEDirtyControl.AEDirtied
    Public Event AEModified As IAEDirtyControl.AEModifiedEventHandler Implements IAEDirtyControl.AEModified

    Property AEValue() As Boolean Implements IAEValueControlBoolean.AEValue
        Get
            Return Checked
        End Get
        Set(ByVal value As Boolean)
            ' Setting Checked to its current value leaves EditValue unchanged, so EditValueChanged
            ' would not fire, and the events are raised here instead. For example, with Checked
            ' True, AEValue = True raises both events here, while AEValue = False goes through
            ' Checked and the handler above.
            If Checked = value Then
                RaiseEvent AEDirtied(Me, New AEEventArgs("AECheckEdit dirtied."))
                RaiseEvent AEModified(Me, New AEEventArgs("AECheckEdit modified."))
            Else
                Checked = value
            End If
        End Set
    End Property

#End Region

End Class
