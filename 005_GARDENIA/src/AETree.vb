' A DevExpress tree list that builds its hierarchy from flat rows, linking each row to its parent
' through the key and parent field names given to AESetup. The same call turns on smart filtering
' with an always-visible find panel and drops lines, the indicator and checkboxes for a plain
' look. Double-clicking does not expand nodes; the class declares AERowDoubleClicked for that
' gesture. The tooltip field is filled only by AESetup.
Imports System.Windows.Forms.Keys
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Menu
Imports System.Windows.Forms


<ToolboxItem(True)> Public Class AETree
    Inherits DevExpress.XtraTreeList.TreeList

#Region "  **  Events  **  "

    Public Event AERowDoubleClicked(sender As Object, e As AEIDIndexEventArgs)

#End Region

#Region "  **  Properties  **  "

    Public Enum menmColumnFormats
        PlainText
        Currency
    End Enum

#Region " Variables "

    Private WithEvents mctlToolTips As ToolTipController

#End Region

#End Region

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows.Forms Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Sets the key and parent fields first, because those two names determine how the rows nest.
    ''' It always returns True.
    ''' </summary>
    Public Function AESetup(ByVal strKeyFieldName As String, ByVal strParentFieldName As String) As Boolean

        Me.KeyFieldName = strKeyFieldName
        Me.ParentFieldName = strParentFieldName

        Me.OptionsBehavior.AllowPixelScrolling = DevExpress.Utils.DefaultBoolean.True

        Me.OptionsBehavior.EnableFiltering = True
        Me.OptionsFilter.FilterMode = FilterMode.Smart
        Me.OptionsFind.AllowFindPanel = True
        Me.OptionsFind.AlwaysVisible = True
        Me.OptionsView.AutoWidth = False
        Me.OptionsView.FocusRectStyle = DrawFocusRectStyle.None
        Me.OptionsView.ShowCheckBoxes = False
        Me.OptionsView.ShowHorzLines = False
        Me.OptionsView.ShowIndicator = False
        Me.OptionsView.ShowVertLines = False

        Me.OptionsBehavior.AllowExpandOnDblClick = False
        Me.OptionsBehavior.AllowRecursiveNodeChecking = True
        Me.OptionsBehavior.PopulateServiceColumns = True

        Me.RowHeight = 20

        ' Keeps a reference to the tree's own ToolTipController, so it is set only after AESetup
        ' has run.
        mctlToolTips = Me.ToolTipController

        Return True

    End Function

End Class
