Friend Class agxTextBoxMultiLine
    Inherits C1.Win.C1Input.C1TextBox
    Implements IAEInputControl

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

#Region " Properties - C1BaseControl "
    '''<summary> Overrides the setting for the Enabled of the base control with the background color change for a disabled state </summary>
    <System.ComponentModel.DefaultValue(True)> Public Property agxEnabled() As Boolean
        Get
            Return MyBase.Enabled
        End Get
        Set(ByVal Value As Boolean)
            ' Any value is passed on to the base control; only the background below is adjusted.
            MyBase.Enabled = Value
            ' Set to white on every assignment, whether enabling or disabling, so both states show
            ' the same background.
            MyBase.BackColor = Color.White
        End Set
    End Property

    Public Property agxMaxLength() As Integer
        Get
            Return MyBase.MaxLength
        End Get
        Set(ByVal value As Integer)
            MyBase.MaxLength = value
        End Set
    End Property

    <System.ComponentModel.DefaultValue("")> Public Property agxText() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            MyBase.Text = value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(False)> Public Property agxReadOnly() As Boolean
        Get
            Return MyBase.ReadOnly
        End Get
        Set(ByVal value As Boolean)
            MyBase.ReadOnly = value
        End Set
    End Property
#End Region '/ Properties - C1BaseControl

    ''' <summary>
    ''' Carries no arguments; listeners learn only that an edit happened, not what changed.
    ''' </summary>
    Public Event agxMadeDirty() Implements IAEInputControl.agxMadeDirty
    Public Event agxTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

#Region " Control Event Handlers "
    '******************************************************************************
    'Description:  handles when the text in the control has been modified
    'Parameters: 
    '   sender - the control object
    '   e - the event arguments
    'Returns:	 none    
    '******************************************************************************
    Private Sub agxTextBoxSIN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.TextChanged
        ' Raised before agxMadeDirty, so text listeners run before dirty tracking. Both fire for
        ' every text change, including assignments through agxText.
        RaiseEvent agxTextChanged(sender, e)
        RaiseEvent agxMadeDirty()
    End Sub

    ''' <summary> force the update on the underlying data source with the 
    ''' current text for applications that do not want the standard textValidated event </summary> 
    Public Function agxCommitChange() As Boolean Implements IAEInputControl.agxCommitChange
        ' Returns the base result, so callers can tell whether the current text was written to the
        ' value.
        agxCommitChange = MyBase.UpdateValueWithCurrentText()
    End Function
#End Region '/ Control Event Handlers

#Region " Control-Specific "
    ''' <summary>
    ''' Runs when the control is added to a container, so these settings replace designer values for
    ''' the same properties.
    ''' </summary>
    Protected Overrides Sub InitLayout()
        MyBase.AutoSize = False
        MyBase.BorderStyle = BorderStyle.Fixed3D
        MyBase.DataType = GetType(String)
        MyBase.ErrorInfo.BeepOnError = True
        MyBase.ErrorInfo.ShowErrorMessage = False
        MyBase.Font = New System.Drawing.Font("Tahoma", 8, System.Drawing.FontStyle.Regular)
        ' Multiline and vertical scroll bars are set together so long text can be scrolled rather
        ' than cut off.
        MyBase.Multiline = True
        MyBase.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        MyBase.TextDetached = True
        MyBase.Visible = True
    End Sub
#End Region '/ Control-Specific 
End Class
