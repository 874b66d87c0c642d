' Partial designer form, derived from frmBase, that declares paired label fields together with an
' image list, a label list, a dirty flag and a hashtable; construction runs InitializeComponent,
' and disposal releases the component container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class frmToolBarEdit

    Inherits MELRAREN.frmBase

#Region " Form Variables "

    Friend WithEvents lblDrag53 As System.Windows.Forms.Label
    Friend WithEvents lblText53 As System.Windows.Forms.Label
    Friend WithEvents lblDrag52 As System.Windows.Forms.Label
    Friend WithEvents lblText52 As System.Windows.Forms.Label
    Friend WithEvents lblDrag51 As System.Windows.Forms.Label
    Friend WithEvents lblText51 As System.Windows.Forms.Label
    Friend WithEvents lblDrag50 As System.Windows.Forms.Label
    Friend WithEvents lblText50 As System.Windows.Forms.Label

    Private components As System.ComponentModel.IContainer
    Private mimgToolBar As System.Windows.Forms.ImageList
    Private mlstLabels As List(Of Label)
    Private mblnDirty As Boolean
    ''' <summary>
    ''' Unlike the other reference fields, this hashtable is created with each instance rather than
    ''' starting as Nothing.
    ''' </summary>
    Private mht As New Hashtable

#End Region

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Contained components are released only on an explicit Dispose call, not on the finalizer
        ' path.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Base disposal runs in both cases, after the components.
        MyBase.Dispose(disposing)
    End Sub

#End Region

#Region " Form Methods "

    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

End Class
