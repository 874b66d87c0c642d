''' <summary>
''' Restricts input to a nine-digit number shown in three groups of three, on top of a masked base
''' input control. The agx properties pass enabled state, maximum length and value straight through
''' to the base control, with null values turned into an empty string. Each base ValueChanged raises
''' agxMadeDirty for listeners of IAEInputControl, and agxCommitChange pushes typed text into the
''' value. InitLayout sets the mask and empty-as-null handling when the control is laid out.
''' </summary>
Friend Class agxTextBoxSIN
    Implements IAEInputControl

#Region " Control Declaration "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'New Code Starts Here
    <System.ComponentModel.DefaultValue(True)>
    Public Property agxEnabled() As Boolean
        Get
            agxEnabled = MyBase.Enabled
        End Get
        Set(ByVal Value As Boolean)
            MyBase.Enabled = Value
        End Set
    End Property

    Public Property agxMaxLength() As Integer
        Get
            agxMaxLength = MyBase.MaxLength
        End Get
        Set(ByVal Value As Integer)
            MyBase.MaxLength = Value
        End Set
    End Property

    Public Property agxValue() As String
        Get
            ' With EmptyAsNull set in InitLayout, a blank field holds a null value, and it is
            ' reported as String.Empty so callers never see DBNull.
            If MyBase.ValueIsDbNull Then
                agxValue = String.Empty
            Else
                agxValue = MyBase.Value
            End If
        End Get
        Set(ByVal Value As String)
            MyBase.Value = Value
        End Set
    End Property

    Protected Overrides ReadOnly Property DefaultSize() As System.Drawing.Size
        Get
            DefaultSize = New System.Drawing.Size(50, 21)
        End Get
    End Property


#End Region

#Region " Control Events "

    Public Event agxMadeDirty() Implements IAEInputControl.agxMadeDirty

    Private Sub agxTextBox_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ValueChanged
        ' Fires on every base value change, including changes set through agxValue, not only on
        ' typing.
        RaiseEvent agxMadeDirty()
    End Sub

    Public Function agxCommitChange() As Boolean Implements IAEInputControl.agxCommitChange
        ' Returns the base result of copying the current text into Value; call it before reading
        ' agxValue to include unfinished edits.
        Return MyBase.UpdateValueWithCurrentText
    End Function

#End Region

#Region " Control Layout "

    Protected Overloads Overrides Sub InitLayout()
        MyBase.AutoSize = False
        MyBase.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        MyBase.DataType = GetType(String)
        ' The spaces in the mask are literals that separate the digit groups; SaveLiterals False
        ' below keeps them out of the saved value.
        MyBase.EditMask = "999 999 999"
        MyBase.ErrorInfo.BeepOnError = True
        MyBase.ErrorInfo.ShowErrorMessage = False
        MyBase.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        MyBase.Height = 20
        ' A space as prompt character makes unfilled positions look blank instead of showing a
        ' placeholder.
        MyBase.MaskInfo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        MyBase.MaskInfo.SaveLiterals = False
        MyBase.MaskInfo.SkipOptional = False
        MyBase.Text = ""
        ' Together with NullText "", an empty field becomes null and displays nothing.
        MyBase.EmptyAsNull = True
        MyBase.NullText = ""
    End Sub

#End Region

End Class
