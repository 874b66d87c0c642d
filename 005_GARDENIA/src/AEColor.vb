' Wraps the DevExpress color picker so a color can be read and written as an ARGB integer, and
' reports every edit as dirty and modified events. When the control is created outside the
' designer, it applies the shared look and hides the custom and system color tabs. Writing AEValue
' looks the integer up in a table of named non-system colors, built on first use, and then raises
' both events. Every edit-value change raises them as well.
Imports DevExpress.XtraEditors.ColorEdit
Imports System.Windows.Forms
<Global.System.ComponentModel.ToolboxItem(True)>
Partial Public Class AEColor
    Inherits DevExpress.XtraEditors.ColorEdit
    Implements IAEDirtyControl, IAEValueControlInteger

#Region "Class Level Fields"
    ''' <summary>
    ''' Keyed by ARGB value, one table per instance; it stays Nothing until the first AEValue write
    ''' fills it.
    ''' </summary>
    Private mdctKnownColors As Dictionary(Of Integer, Color)
#End Region

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        Call InitializeComponent()
        Me.EnterMoveNextControl = True
    End Sub

    ''' <summary>
    ''' DefaultValue(True) matches what the constructor sets, so the designer writes this property
    ''' out only when it is turned off.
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

            ' With these tabs hidden, picks come from named colors, whose ARGB values
            ' GetKnownColor can map back; any other ARGB comes back from the setter as an empty
            ' color.
            Me.Properties.ShowCustomColors = False
            Me.Properties.ShowSystemColors = False

        End If
    End Sub

    Private Sub ctl_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.EnabledChanged
        Call utlDevX.SetForeColor(Me)
    End Sub

    ''' <summary>
    ''' This handler fires for user picks and for AEValue writes alike, so a changing AEValue write
    ''' reaches listeners twice: once here and once from the setter.
    ''' </summary>
    Private Sub AEColor_EditValueChanged(sender As Object, e As EventArgs) Handles MyBase.EditValueChanged
        RaiseEvent AEDirtied(Me, e)
        RaiseEvent AEModified(Me, e)
    End Sub

#Region "InterfaceImplementation"

    Public Event AEDirtied(sender As Object, e As EventArgs) Implements IAEDirtyControl.AEDirtied
    Public Event AEModified(sender As Object, e As EventArgs) Implements IAEDirtyControl.AEModified

    Public Property AEValue As Integer Implements IAEValueControlInteger.AEValue
        Get
            ' ToArgb packs alpha, red, green and blue into one Integer, so opaque colors read back
            ' negative; for example, Red gives -65536.
            Return DirectCast(EditValue, Color).ToArgb
        End Get
        Set(value As Integer)
            EditValue = GetKnownColor(value)
            RaiseEvent AEDirtied(Me, New AEEventArgs("AEColor dirtied."))
            RaiseEvent AEModified(Me, New AEEventArgs("AEColor modified."))
        End Set
    End Property

    ''' <summary>
    ''' Gets color based on Argb value.  Uses a dictionary for speed with lookups.
    ''' </summary>
    ''' <param name="intArgb">Argb value to use in lookup.</param>
    ''' <returns>Color structure.</returns>
    ''' <remarks></remarks>
    Private Function GetKnownColor(intArgb As Integer) As Color
        If mdctKnownColors Is Nothing Then
            mdctKnownColors = GetColorsDictionary()
        End If
        If mdctKnownColors.ContainsKey(intArgb) Then
            GetKnownColor = mdctKnownColors(intArgb)
        Else
            ' An unknown ARGB, such as a semi-transparent red, gives the empty Color, whose ARGB
            ' value is 0.
            GetKnownColor = New Color
        End If
    End Function

    ''' <summary>
    ''' Populates a dictionary with all colors excluding system and transparent.
    ''' </summary>
    ''' <returns>Dictionary containing all colors excluding system and transparent.</returns>
    ''' <remarks></remarks>
    Private Shared Function GetColorsDictionary() As Dictionary(Of Integer, Color)
        Dim dctReturn As New Dictionary(Of Integer, Color)
        Dim knwArray() As KnownColor = [Enum].GetValues(GetType(KnownColor))
        Dim clrTemp As Color

        For Each knw As KnownColor In knwArray
            clrTemp = Color.FromKnownColor(knw)
            ' Skips system colors, whose values follow the desktop theme, and Transparent.
            If clrTemp = Color.Empty Or clrTemp = Color.Transparent Or clrTemp.IsSystemColor = True Then
                ' Ignore these colors.
            Else
                ' Some names share one ARGB value, such as Aqua and Cyan. The first name in enum
                ' order wins, so that value maps to Aqua, and this check keeps Add from throwing
                ' on the duplicate key.
                If Not dctReturn.ContainsKey(clrTemp.ToArgb) Then
                    dctReturn.Add(clrTemp.ToArgb, clrTemp)
                End If
            End If
        Next
        GetColorsDictionary = dctReturn
    End Function
#End Region

End Class
