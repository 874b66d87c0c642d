Option Strict On
Option Explicit On 

''' <summary>
''' Provides one masked text field whose mask is picked at run time by agxSetType, one case per
''' entry of menmSpecialTypes. InitLayout sets an empty mask and keeps literals in the text. A mask
''' chosen with agxSetType before InitLayout runs is cleared, so the type must be set after layout.
''' agxValue returns the displayed text and agxValueNoLiterals the same text with dashes and spaces
''' removed, and both give String.Empty for null. ValueChanged is relayed as agxMadeDirty and
''' Validated as agxValidated, and agxCommitChange commits typed text before reading.
''' </summary>
Friend Class agxTextBoxSpecial
    Implements IAEInputControl

    ''' <summary>
    ''' Only agxSetType reads these values; AreaCode is 0 and the others count up by one in
    ''' declaration order.
    ''' </summary>
    Public Enum menmSpecialTypes
        AreaCode = 0
        SIN
        T4ExtensionNumber
        T4SubmissionReferenceIdentification
        T4TelephoneNumber
        T4TransmitterNumber
        T4TransmitterRepID
        T4TransmitterRepBN
        T4TransmitterRepBN15
        RL1ExtensionNumber
        RL1TelephoneNumber
        RL1TransmitterNumber
        AccountNumber
    End Enum

#Region " Control Declaration "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    <System.ComponentModel.DefaultValue(True)>
    Public Shadows Property agxEnabled() As Boolean
        Get
            agxEnabled = MyBase.Enabled
        End Get
        Set(ByVal Value As Boolean)
            MyBase.Enabled = Value
            ' Any change to enabled state resets the background to white, so a disabled field
            ' keeps the same background colour as an enabled one.
            MyBase.BackColor = System.Drawing.Color.White
        End Set
    End Property

    Public Property agxValue() As String
        Get
            If MyBase.ValueIsDbNull Then
                agxValue = String.Empty
            Else
                ' Reads Text, not Value, so mask literals stay in the result, e.g. a telephone
                ' field gives "555-1234" rather than digits only.
                agxValue = MyBase.Text
            End If
        End Get
        Set(ByVal Value As String)
            MyBase.Value = Value
        End Set
    End Property

    ReadOnly Property agxValueNoLiterals() As String
        Get
            If MyBase.ValueIsDbNull Then
                agxValueNoLiterals = String.Empty
            Else
                ' Strips every dash and space, not only those from the mask, e.g. "555-1234"
                ' becomes "5551234" and "0123-45" becomes "012345".
                agxValueNoLiterals = Replace(Replace(MyBase.Text, "-", ""), " ", "")
            End If
        End Get
    End Property

    'Note: If There Is a Need for a New Method or Property
    'Note: Use Modifiers "Public Shadows" for ReadOnly
    'Note: Use Modifiers "Public Shadows" for Read/Write 

    Protected Overrides ReadOnly Property DefaultSize() As System.Drawing.Size
        Get
            DefaultSize = New System.Drawing.Size(50, 21)
        End Get
    End Property

#End Region

#Region " Control Events "

    Public Event agxMadeDirty() Implements IAEInputControl.agxMadeDirty
    Public Event agxValidated()

    Private Sub agxTextBoxSpecial_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Validated
        ' Relays the standard Validated event without its sender and arguments, so handlers cannot
        ' tell which field raised it.
        RaiseEvent agxValidated()
    End Sub

    Private Sub agxTextBox_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ValueChanged
        ' Raised for any base value change, including assignments through agxValue.
        RaiseEvent agxMadeDirty()
    End Sub

    Public Function agxCommitChange() As Boolean Implements IAEInputControl.agxCommitChange
        ' Copies the current text into Value and returns the base result.
        Return MyBase.UpdateValueWithCurrentText
    End Function

#End Region

    ''' <summary>
    ''' Overwrites EditMask according to the chosen type; both telephone types share "000-0000" and
    ''' both extension types share "99999".
    ''' </summary>
    Friend Sub agxSetType(ByVal intSpecialType As menmSpecialTypes)
        Select Case intSpecialType
            Case Is = menmSpecialTypes.AreaCode
                MyBase.EditMask = "000"
            Case Is = menmSpecialTypes.SIN
                MyBase.EditMask = "999999999"
            Case Is = menmSpecialTypes.T4SubmissionReferenceIdentification
                MyBase.EditMask = ">AAAAAAAA"
            Case Is = menmSpecialTypes.T4ExtensionNumber
                MyBase.EditMask = "99999"
            Case Is = menmSpecialTypes.T4TelephoneNumber
                MyBase.EditMask = "000-0000"
            Case Is = menmSpecialTypes.T4TransmitterNumber
                MyBase.EditMask = ">000000000LL0000"
            Case Is = menmSpecialTypes.T4TransmitterRepID
                MyBase.EditMask = ">aaaaaaa"
            Case Is = menmSpecialTypes.T4TransmitterRepBN
                MyBase.EditMask = "999999999"
            Case Is = menmSpecialTypes.RL1ExtensionNumber
                MyBase.EditMask = "99999"
            Case Is = menmSpecialTypes.RL1TelephoneNumber
                MyBase.EditMask = "000-0000"
            Case Is = menmSpecialTypes.RL1TransmitterNumber
                MyBase.EditMask = "NP000000"
            Case Is = menmSpecialTypes.AccountNumber
                MyBase.EditMask = "0000-00"
            Case Is = menmSpecialTypes.T4TransmitterRepBN15
        End Select
    End Sub


#Region " Control Layout "

    Protected Overloads Overrides Sub InitLayout()
        MyBase.AutoSize = False
        MyBase.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        MyBase.DataType = GetType(String)
        ' The empty mask here clears any mask that agxSetType set earlier, so agxSetType has to be
        ' called after layout.
        MyBase.EditMask = ""
        MyBase.ErrorInfo.BeepOnError = True
        MyBase.ErrorInfo.ShowErrorMessage = False
        MyBase.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        MyBase.Height = 20
        MyBase.MaskInfo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        ' Literals are kept so Text carries the dashes from masks such as "000-0000", which is why
        ' agxValueNoLiterals strips them.
        MyBase.MaskInfo.SaveLiterals = True
        MyBase.MaskInfo.SkipOptional = False
        MyBase.Text = ""
        ' An empty field becomes null, and agxValue and agxValueNoLiterals then return
        ' String.Empty.
        MyBase.EmptyAsNull = True
        MyBase.NullText = ""
    End Sub

#End Region

End Class
