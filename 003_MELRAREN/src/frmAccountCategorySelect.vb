''' <summary>
''' A modal dialog that lets the user pick one of five account categories and reports the choice as
''' a number from 1 to 5. Each option button's CheckedChanged handler stores its number in
''' miCategory, which the read-only Category property exposes. OK and Cancel set DialogResult and
''' close the form, so a caller should test DialogResult before reading Category. On the first
''' activation the first option is checked as a default.
''' </summary>
Friend Class frmAccountCategorySelect
    Inherits MELRAREN.frmBase

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region "Constants and Member Variables"

    ''' <summary>
    ''' Stays 0 until an option raises CheckedChanged.
    ''' </summary>
    Private miCategory As Integer

#End Region

#Region "Properties"

    ''' <summary>
    ''' Cancel does not clear this value, so it still returns the last option picked.
    ''' </summary>
    Public ReadOnly Property Category() As Integer
        Get
            Return miCategory
        End Get
    End Property

#End Region

#Region " Event procedures "

    Private Sub frmAccountCategorySelect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AESetupBase(Me)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub EnterpriseEdit_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' A static local keeps its value across calls, so the default is applied on the first
        ' activation only and later reactivations keep the user's choice.
        Static init As Boolean

        If Not init Then
            Me.optCategory1.Checked = True
        End If

        init = True

    End Sub

    Private Sub optCategory_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCategory1.CheckedChanged, optCategory2.CheckedChanged, optCategory3.CheckedChanged, optCategory4.CheckedChanged, optCategory5.CheckedChanged
        ' Select Case True compares the sender by reference against each option, mapping
        ' optCategory1 to 1 through optCategory5 to 5.
        Select Case True
            Case sender Is optCategory1
                miCategory = 1
            Case sender Is optCategory2
                miCategory = 2
            Case sender Is optCategory3
                miCategory = 3
            Case sender Is optCategory4
                miCategory = 4
            Case sender Is optCategory5
                miCategory = 5
        End Select
    End Sub

    Private Sub FillFrenchCaptions(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


        ' A second Load handler that replaces the designer captions with French text whenever
        ' prxLanguage reports a language other than English.
        If prxLanguage.IsEnglish = False Then
            Me.Text = "Sélectionner catégorie"
            btnOk.Text = "&OK"
            optCategory1.Text = "Actif"
            optCategory2.Text = "Passif"
            optCategory3.Text = "Capitaux d'entreprise"
            optCategory4.Text = "Revenus"
            optCategory5.Text = "Dépenses"
            lblMessage.Text = "Veuillez sélectionner une des catégories de compte pour le nouveau compte."

            btnCancel.Text = "A&nnuler"
        End If
    End Sub

#End Region

End Class
