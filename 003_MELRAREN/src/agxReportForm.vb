Imports System.ComponentModel
<TypeDescriptionProvider(GetType(SubstituteBaseProvider(Of agxReportForm, System.Windows.Forms.Form)))> _
Friend MustInherit Class agxReportForm
    Inherits Form

    ' Intended to be implemented by subclasses.  Required to set up report object
    Public MustOverride Function InitializeReport() As Boolean

    ' Intended to be implemented by subclasses.  Required to fill report with content
    Public MustOverride Function Generate() As Boolean

    ' The view object for generating the report
    Protected mfrmReportViewer As New agxReportViewer()

    ' Flags the fact that this report has a long French description
    Private mblnHasLongFrenchDescription As Boolean = False

    ' Tracks which of grid and/or report to make available for the given report
    <Flags()> _
    Public Enum ReportStyle
        ''' <summary>
        ''' Powers of two, so Paper Or Grid (3) means both are offered.
        ''' </summary>
        None = 0
        Paper = 1
        Grid = 2
    End Enum

    Public Sub New()

        utlForm.FixMathError()
    End Sub

    ' Indicates what style of report is available (Grid, Paper or both)
    Public Overridable ReadOnly Property Style() As ReportStyle
        Get
            Return ReportStyle.Paper
        End Get
    End Property

    ' Initializes this object
    Public Function InitializeForm() As Boolean

        ' RefreshState, and so StateRefreshed, is raised only when InitializeReport succeeds.
        If InitializeReport() Then
            RefreshState()
            Return True
        Else
            Return False
        End If

    End Function

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        ' Set after base OnLoad, so Load handlers still see the original border style.
        MyBase.FormBorderStyle = FormBorderStyle.None

    End Sub

    ' Virtual for subclasses to change what it means to regenerate the grid
    Public Overridable Function GenerateGrid() As Boolean

        ' True only when Style includes the Grid bit; e.g. Paper Or Grid is 3, 3 And 2 = 2 gives
        ' True, while Paper alone gives 1 And 2 = 0.
        Return (Style And ReportStyle.Grid) = ReportStyle.Grid

    End Function

    Public Overridable ReadOnly Property IsReady As Boolean
        Get
            Return True
        End Get
    End Property

#Region "Related to Long French Warning"
    ''' <summary>
    ''' Anyone can read this, but only subclasses can set it; it defaults to False.
    ''' </summary>
    Public Property HasLongFrenchDescription() As Boolean
        Get
            Return mblnHasLongFrenchDescription
        End Get

        Protected Set(value As Boolean)
            mblnHasLongFrenchDescription = value
        End Set
    End Property
#End Region

#Region "Related to State Refresh"
    Public Event StateRefreshed()

    ''' <summary>
    ''' Overrides must call the base method or the event is never raised.
    ''' </summary>
    Protected Overridable Sub RefreshState()
        RaiseEvent StateRefreshed()
    End Sub
#End Region

    Public ReadOnly Property ReportViewer() As agxReportViewer
        Get
            Return mfrmReportViewer
        End Get
    End Property

End Class
