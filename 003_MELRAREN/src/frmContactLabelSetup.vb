''' <summary>
''' Picks the label of the sheet that contact label printing starts on, so a partly used sheet can
''' be fed again. The grid is laid out as the chosen Avery sheet (columns across, rows down) and
''' the labels are counted across then down from 1, as the label reports fill them.
''' </summary>
Friend Class frmContactLabelSetup
    Inherits frmBase

    Private mintColumns As Integer
    Private mintRows As Integer
    Private mintLabelPosition As Integer = 1

    Public Sub New(ByVal intLabelType As frmContactLabelRptDlg.enmCardLabelTypes)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' 8160: 30 labels (3 by 10); 8161: 20 labels (2 by 10); 8162: 14 labels (2 by 7).
        Select Case intLabelType
            Case frmContactLabelRptDlg.enmCardLabelTypes.intAvery8160
                mintColumns = 3
                mintRows = 10
            Case frmContactLabelRptDlg.enmCardLabelTypes.intAvery8161
                mintColumns = 2
                mintRows = 10
            Case Else
                mintColumns = 2
                mintRows = 7
        End Select

    End Sub

    ''' <summary>
    ''' The first label to print, from 1 to the labels on a sheet; a value off the sheet reads as 1.
    ''' </summary>
    Public Property LabelPosition() As Integer
        Get
            Return mintLabelPosition
        End Get
        Set(ByVal value As Integer)
            If value < 1 OrElse value > mintColumns * mintRows Then value = 1
            mintLabelPosition = value
        End Set
    End Property

    Private Sub frmContactLabelSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Building the grid moves its current cell, so the position is taken first.
        Dim intPosition As Integer = mintLabelPosition
        AESetupBase(Me)
        SetGuiStrings()
        FormatGrid()
        SelectPosition(intPosition)
    End Sub

    Private Sub SetGuiStrings()
        ' The caption of the report dialog's button that opens this form.
        Me.Text = Replace(Replace(utlMsg.GetString(60339379), "&", ""), "...", "")
        btnOk.Text = utlMsg.GetString(utlMsgBase.Common.ButtonOK, "", "", "")
        btnCancel.Text = utlMsg.GetString(utlMsgBase.Common.ButtonCancel, "", "", "")
    End Sub

    ''' <summary>
    ''' One cell per label, numbered across then down, sized to fill the grid.
    ''' </summary>
    Private Sub FormatGrid()
        With cflxLabels
            .Rows.Fixed = 0
            .Cols.Fixed = 0
            .Rows.Count = mintRows
            .Cols.Count = mintColumns
            .AllowEditing = False
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
            For intCol As Integer = 0 To mintColumns - 1
                .Cols(intCol).Width = (.ClientSize.Width - 4) \ mintColumns
                .Cols(intCol).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
            Next
            For intRow As Integer = 0 To mintRows - 1
                .Rows(intRow).Height = (.ClientSize.Height - 4) \ mintRows
                For intCol As Integer = 0 To mintColumns - 1
                    .Item(intRow, intCol) = CStr(intRow * mintColumns + intCol + 1)
                Next
            Next
        End With
    End Sub

    Private Sub SelectPosition(ByVal intPosition As Integer)
        mintLabelPosition = intPosition
        cflxLabels.Select((intPosition - 1) \ mintColumns, (intPosition - 1) Mod mintColumns)
        ShowPosition()
    End Sub

    Private Sub ShowPosition()
        lblCurrentLabelPosition.agxText = utlMsg.GetString(1330470246, mintLabelPosition.ToString) 'Current position: |PARAM|
    End Sub

    Private Sub cflxLabels_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles cflxLabels.RowColChange
        If cflxLabels.Row < 0 OrElse cflxLabels.Col < 0 Then Exit Sub
        mintLabelPosition = cflxLabels.Row * mintColumns + cflxLabels.Col + 1
        ShowPosition()
    End Sub

    Private Sub cflxLabels_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles cflxLabels.DoubleClick
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
