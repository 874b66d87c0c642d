' Builds a grid report of purchases or sales over a date range, for one chosen contact or for all
' contacts. The IsPurchases flag picks supplier or customer contacts and the matching labels, so
' it must be set before InitializeReport runs SetGuiStrings and then SetControls. Generate hands
' off to GenerateGrid, which reads the contact choice, fetches rows through utlRptLinq and gives
' the filled grid to the report viewer. ShowReportQuiet presets the contact and the flag, then
' runs GenerateGrid without reading the picker.
#Region " Imports "

#End Region

Friend Class frmPurchasesSalesRptDlg
    Inherits agxReportForm

#Region " Member Variables "

    ''' <summary>
    ''' Contact filter passed to the data query; stays empty when all contacts are chosen
    ''' interactively.
    ''' </summary>
    Private mstrContactID As String = String.Empty

    ''' <summary>
    ''' True selects suppliers and purchase data; False selects customers and sales data.
    ''' </summary>
    Private mblnPurchases As Boolean
    ''' <summary>
    ''' Once set by ShowReportQuiet it is never cleared here, so later GenerateGrid calls keep the
    ''' preset contact instead of reading the picker.
    ''' </summary>
    Private mblnQuiet As Boolean = False

#End Region

#Region " Component Designer generated code "

    'Required by the Windows Form Designer
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region

#Region " Properties "

    Public Overrides ReadOnly Property Style() As ReportStyle
        Get
            Return ReportStyle.Grid
        End Get
    End Property

    Public WriteOnly Property IsPurchases() As Boolean
        Set(ByVal Value As Boolean)
            mblnPurchases = Value
        End Set
    End Property

#End Region

#Region " Public Methods "

    Public Overrides Function InitializeReport() As Boolean

        Try
            'Set the Gui Strings
            SetGuiStrings()

            'Set the Control Group - do this after gui strings so any 
            'titles don't get overwritten
            SetControls()
        Catch ex As Exception
            'Log the Exception, and return false
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try

        Return True

    End Function

    Private Sub SetControls()

        If mblnPurchases Then
            bizContact.AESetup(mgrGXStatic.genmContactType.Supplier, False)
        Else
            bizContact.AESetup(mgrGXStatic.genmContactType.Customer, False)
        End If

    End Sub

    Private Sub SetGuiStrings()
        ' The one-contact caption uses the same string ID in both branches; only the group title
        ' and the all-contacts caption differ.
        grpDate.Text = utlMsg.GetString(-1519401337, "", "", "")
        If mblnPurchases Then
            grpContact.Text = utlMsg.GetString(-1910677153, "", "", "")
            optOneContact.Text = utlMsg.GetString(147188055, "", "", "")
            optAllContacts.Text = utlMsg.GetString(181597151, "", "", "")
        Else
            grpContact.Text = utlMsg.GetString(1905744751, "", "", "")
            optOneContact.Text = utlMsg.GetString(147188055, "", "", "")
            optAllContacts.Text = utlMsg.GetString(1088180687, "", "", "")
        End If
    End Sub

    Public Overrides Function Generate() As Boolean
        Return GenerateGrid()
    End Function

    Public Overrides Function GenerateGrid() As Boolean
        ' In interactive runs the ID is cleared first, so an earlier selection cannot carry over
        ' when all contacts is chosen.
        If mblnQuiet = False Then
            mstrContactID = String.Empty
            'Get the parameters and create the report
            If optOneContact.Checked Then mstrContactID = bizContact.AEValue
        End If

        ' Even in quiet mode this still tests optOneContact, so an empty preset ID only blocks the
        ' run when that option is checked.
        If optOneContact.Checked AndAlso String.IsNullOrEmpty(mstrContactID) Then
            'Don't allow the option of choosing one contact if the contact is nothing
            utlMsg.ShowMessage(-9501905, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
            Return False
        Else

            Dim marrData As List(Of clsLinqPurchasesSales)

            marrData = utlRptLinq.GetReportData_PurchasesSales(ctlDateRange.agxDateFrom, _
                                                               ctlDateRange.agxDateTo, _
                                                               mblnPurchases, _
                                                               mstrContactID)

            ' A missing or empty result logs the same message ID and leaves the viewer's grid
            ' untouched.
            If marrData Is Nothing OrElse marrData.Count = 0 Then
                glbError.SetError(-9501905, "", "", "")
                Return False
            Else
                'Fill the Array Values in the Report
                mfrmReportViewer.SetGridReport(utlRptGrids.FillGridPurchasesSales(mblnPurchases, marrData, ctlDateRange.agxDateFrom, ctlDateRange.agxDateTo))

                ' Success follows the viewer's content, so a grid with nothing to show still
                ' returns False.
                Return mfrmReportViewer.HasContent

            End If

        End If

    End Function

    Public Sub ShowReportQuiet(ByVal strContactID As String, ByVal blnCustomer As Boolean)

        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            mblnQuiet = True
            mstrContactID = strContactID
            ' The flag is inverted: blnCustomer True gives a sales report, False a purchases
            ' report.
            mblnPurchases = Not blnCustomer
            ' The Boolean result is discarded; only exceptions reach the user, through
            ' glbError.ShowError.
            Me.GenerateGrid()

        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            glbError.ShowError()
        Finally
            ' Runs in Finally so the wait cursor is reset even after an error is shown.
            Windows.Forms.Cursor.Current = Cursors.Default
        End Try

    End Sub

#End Region

#Region " Private Methods "

    Private Sub optOneContact_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optOneContact.CheckedChanged
        If optOneContact.Checked Then
            bizContact.Visible = True
            ' The picker opens only when the user changes the option, not while SuppressEvents is
            ' set.
            If agxReportSettings.SuppressEvents = False Then
                bizContact.AEShowPicker()
            End If
        End If

    End Sub

    Private Sub optAllContacts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAllContacts.CheckedChanged
        ' Hiding the picker is enough, since GenerateGrid reads bizContact.AEValue only when one
        ' contact is checked.
        If optAllContacts.Checked Then bizContact.Visible = False
    End Sub

#End Region

End Class
