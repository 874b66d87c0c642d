''' <summary>
''' Gives a button a ready-made caption chosen from a special type, in English or French depending
''' on AECulture.IsEnglish. Setting AESpecialType stores the type, resets the dialog result and
''' size, and applies the caption. OnCreateControl applies it again, so the culture in effect when
''' the control is created decides the language. Types with no Case in SetupControl leave the
''' current text unchanged. These are None, OKButton, CancelButton, PrintPreview, iButtonCustomText
''' and patCloseX.
''' </summary>
Public Class AEButtonSpecial
    Inherits AEButton

    Public Enum menmSpecialTypes
        None
        OK
        Cancel
        PrintCrtl
        Save
        Record
        Add
        Edit
        Delete
        Back
        BNext
        Finish
        OKButton
        CancelButton
        PrintPreview
        iButtonCustomText
        patCloseX
    End Enum

    Private mintAESpecialType As menmSpecialTypes

    Public Sub New()
        MyBase.New()

        Me.InitializeComponent()

        Me.mintAESpecialType = menmSpecialTypes.None
    End Sub

    <System.ComponentModel.Category("AgExpert"), _
    System.ComponentModel.DefaultValueAttribute(GetType(menmSpecialTypes), "None"), _
    System.ComponentModel.Description("A special type.")> _
    Public Property AESpecialType() As menmSpecialTypes
        Get
            Return Me.mintAESpecialType
        End Get
        Set(ByVal value As menmSpecialTypes)
            Me.mintAESpecialType = value
            ' Any DialogResult or Size set before this property is overwritten. It always becomes
            ' None and 65 by 23, so set those afterwards if they are needed.
            MyBase.DialogResult = Windows.Forms.DialogResult.None
            MyBase.Size = New Size(65, 23)
            Me.SetupControl()
        End Set
    End Property

    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
        ' The setter may run before the control exists, so the caption is applied again here.
        Me.SetupControl()
    End Sub

    Private Sub SetupControl()
        Select Case Me.mintAESpecialType
            ' No caption is forced, so text set elsewhere is kept.
            Case menmSpecialTypes.None

            Case menmSpecialTypes.OK
                ' "&OK" reads the same in both languages, so no culture check is made.
                MyBase.Text = "&OK"

            Case menmSpecialTypes.Cancel
                MyBase.Text = CStr(IIf(AECulture.IsEnglish, "&Cancel", "&Annuler"))

            Case menmSpecialTypes.PrintCrtl
                ' Unlike the other cases, no access-key ampersand is used here. The Ctrl-P in the
                ' tooltip is only text and is not bound to a key here.
                MyBase.Text = CStr(IIf(AECulture.IsEnglish, "Print", "Imprimer"))
                MyBase.ToolTip = CStr(IIf(AECulture.IsEnglish, "Print (Ctrl-P)", "Imprimer (Ctrl-P)"))

            Case menmSpecialTypes.Save
                MyBase.Text = CStr(IIf(AECulture.IsEnglish, "&Save", "&Enregistrer"))

            Case menmSpecialTypes.Record
                ' Record shares its French caption with Save, so the two look the same in French.
                MyBase.Text = CStr(IIf(AECulture.IsEnglish, "&Record", "&Enregistrer"))

            Case menmSpecialTypes.Add
                MyBase.Text = CStr(IIf(AECulture.IsEnglish, "&Add", "&Ajouter"))

            Case menmSpecialTypes.Edit
                MyBase.Text = CStr(IIf(AECulture.IsEnglish, "&Edit", "&Modifier"))

            Case menmSpecialTypes.Delete
                MyBase.Text = CStr(IIf(AECulture.IsEnglish, "&Delete", "&Supprimer"))

            Case menmSpecialTypes.Back
                MyBase.Text = CStr(IIf(AECulture.IsEnglish, "&Back", "&Précédent"))

            Case menmSpecialTypes.BNext
                MyBase.Text = CStr(IIf(AECulture.IsEnglish, "&Next", "&Suivant"))

            Case menmSpecialTypes.Finish
                MyBase.Text = CStr(IIf(AECulture.IsEnglish, "&Finish", "&Terminer"))

        End Select
    End Sub

End Class
