' A cover page report whose write-only properties copy caller-supplied strings into its text
' boxes. A form then drives the report through the IAEActiveReport members: it can clone the
' report, run it, read its state and document, and set a data source. Set the cover values before
' the report is run.
Imports GrapeCity.ActiveReports

Partial Class rptCoverPage

    Public Sub New()
        InitializeComponent()
    End Sub

    Public WriteOnly Property Title As String
        Set(value As String)
            ' Title fills the box's Text, while the name, address and contact setters assign
            ' Value.
            txtTitle.Text = value
        End Set
    End Property

    Public WriteOnly Property BusinessName As String
        Set(value As String)
            txtName.Value = value
        End Set
    End Property

    Public WriteOnly Property Address1 As String
        Set(value As String)
            txtAddress1.Value = value
        End Set
    End Property

    Public WriteOnly Property Address2 As String
        Set(value As String)
            txtAddress2.Value = value
        End Set
    End Property

    Public WriteOnly Property Address3 As String
        Set(value As String)
            txtAddress3.Value = value
        End Set
    End Property

    Public WriteOnly Property Phone As String
        Set(value As String)
            txtPhone.Value = value
        End Set
    End Property

    Public WriteOnly Property Fax As String
        Set(value As String)
            txtFax.Value = value
        End Set
    End Property

    Public WriteOnly Property Email As String
        Set(value As String)
            txtEmail.Value = value
        End Set
    End Property

    Public WriteOnly Property CoverDate As Date?
        Set(value As Date?)
            ' A null date blanks the box, so a reused report doesn't keep an earlier date.
            If value.HasValue Then
                txtDate.Text = utlReport.DateString(value.Value)
            Else
                txtDate.Text = String.Empty
            End If
        End Set
    End Property

    Public WriteOnly Property Message As String
        Set(value As String)
            txtMessage.Value = value
        End Set
    End Property

#Region "         IAEActiveReport Interface         "

    'allows us to send a copy of the report object
    Public Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        ' MemberwiseClone is a shallow copy, so the clone shares its control and document
        ' references with this instance.
        Return CType(MemberwiseClone(), rptCoverPage)
    End Function

    'returns the reportdocument object
    Public ReadOnly Property agxDocument As Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            Return Document
        End Get
    End Property

    'method to let the form call the run()
    Public Sub agxRun() Implements IAEActiveReport.agxRun
        ' Running the report renders the current text-box contents into Document, which
        ' agxDocument then returns.
        Run()
    End Sub

    'returns the state of the report
    Public ReadOnly Property agxState As SectionReport.ReportState Implements IAEActiveReport.agxState
        Get
            Return State
        End Get
    End Property

    Public Property agxDataSource As Object Implements IAEActiveReport.agxDataSource
        Get
            Return DataSource
        End Get
        Set(value As Object)
            ' Assign the data source before agxRun so the run can use it.
            DataSource = value
        End Set
    End Property

#End Region

End Class
