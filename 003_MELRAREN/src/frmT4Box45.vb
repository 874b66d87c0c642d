' Lets the user give one T4 box 45 value to every listed employee whose T4Box45 field is blank or
' whitespace. GetUnsetEmployeeCount must run first, because it fills the shared list that
' InitializeForm displays and btnSave writes back. Save gives the chosen dropdown value to each
' employee, updates it, and closes with DialogResult.OK. Cancel closes without changing anything.
Imports C1.Win.C1Input
Imports GARDENIA
Imports MELRAREN.prxLanguage
Imports MELRAREN.AEEnums
Imports GARDENIA.AECommon
Imports MELRAREN.glbError

Friend Class frmT4Box45
    Implements MELRAREN.IAEForm

    Private mlstEmployees As List(Of clsGXEmployees)

    Public Function GetUnsetEmployeeCount(lstEmployeeIds As List(Of String)) As Integer
        ' Sorting uses the same "Last, First (Number)" text that the list shows, so the order
        ' matches what the user reads: Smith, Ann (7) comes before Smith, Bob (3).
        mlstEmployees = mgrGXEmployees.GetListByKeyList(lstEmployeeIds).Where(Function(x) String.IsNullOrWhiteSpace(x.T4Box45)).OrderBy(Function(x) String.Format("{0}, {1} ({2})", x.LastName, x.FirstName, x.EmployeeNumber)).ToList()
        Return mlstEmployees.Count
    End Function


    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        Try
            AESetupBase(Me)

            LoadCombos()
            ' If GetUnsetEmployeeCount has not run, mlstEmployees is Nothing and LoadEmployees
            ' throws. The Catch below then records the error and returns False.
            LoadEmployees()
        Catch ex As Exception
            Call SetError(ex, utlMsgBase.Exceptions.InitializeForm, Me.Name, "", "")
            Return False
        End Try
        Return True
    End Function

    Private Sub LoadCombos()
        With cboT4Box45
            .AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.T4Box45, mgrGXStatic.genmDropDownOptions.NoOptions, False))
        End With
    End Sub

    Private Sub LoadEmployees()

        ctxtEmployeeList.Value = String.Join(vbNewLine, mlstEmployees.Select(Function(x) String.Format("{0}, {1} ({2})", x.LastName, x.FirstName, x.EmployeeNumber)))

        ctxtEmployeeList.ReadOnly = True
    End Sub

    Private Sub btnSave_agxClick(sender As Object, e As EventArgs) Handles btnSave.Click
        For Each GXEmployee In mlstEmployees
            ' Every employee gets the same selected value. Updates run one at a time, so if one
            ' throws, earlier employees have already been passed to UpdateEmployee.
            GXEmployee.T4Box45 = Me.cboT4Box45.AEValue
            MELRAREN.mgrGXEmployees.UpdateEmployee(GXEmployee, False)
        Next
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_agxClick(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub FillFrenchCaptions(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Captions stay as they are for English. Otherwise they are replaced with French text.
        If IsEnglish() Then Exit Sub
        Me.lblInstructions.Text = "Le champ requis relatif à la case 45 du feuillet T4 (Prestations dentaires offertes par l'employeur) n’est pas rempli pour le ou les employés figurant sur la liste." & vbNewLine & vbNewLine _
                                & "Pour configurer manuellement chaque employé, cliquez sur Annuler et modifiez les renseignements à l'aide de l'écran Modifier un employé." & vbNewLine & vbNewLine _
                                & "Pour que la valeur configurée soit la même pour tous les employés figurant sur la liste, sélectionnez une option ci-dessous et cliquez sur Enregistrer."

        Me.Text = "Prestations dentaires offertes par l'employeur (case 45 du feuillet T4)"
        Me.lblT4Box45.Text = "Case 45 du feuillet T4 :"
        Me.btnSave.Text = "&Enregistrer"
        Me.btnCancel.Text = "A&nnuler"
    End Sub

End Class
