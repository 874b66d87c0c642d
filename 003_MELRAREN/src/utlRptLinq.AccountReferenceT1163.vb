' Fills the caller's list with T1163 account reference rows: income, expense and J-type detail or
' summary accounts, each joined to its optional T1163 code. The rows can be narrowed to one line
' code, and uncoded accounts are sorted last.
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports System.Xml.Linq
Imports System.Xml.XPath
Imports MELRAREN.glbConnections

Partial Friend Class utlRptLinq

    Private Shared Sub GetReportDataAccountReferenceT1163(ByVal lst As List(Of clsLinqAccountReference), ByVal intT1163LineCode As Integer)
        Dim strCodeText As String

        'if we are loading the Federal T1163 config then we will get the Federal code description 
        'otherwise the provincial code description is returned in strCodeText
        If mgrGXAgriStability.IsFederal() Then
            strCodeText = utlMsg.GetString(True, 10607)
        Else
            strCodeText = utlMsg.GetString(True, 10529)
        End If
        Using db As clsDbDataContext = Connection.CreateDataContext()
            ' DefaultIfEmpty makes this a left join, so accounts without a matching T1163 code
            ' stay in with c as Nothing.
            Dim qAccount = (From a In db.Accounts _
                    From c In db.T1163Codes.Where(Function(X) X.T1163CodeID = a.T1163CodeID).DefaultIfEmpty() _
                    Where (a.TypeCode = "I" Or a.TypeCode = "E" Or a.TypeCode = "J") _
                    And (a.ClassCode = "D" Or a.ClassCode = "S"))
            ' Zero or a negative value means no filter; a positive code also drops uncoded
            ' accounts, whose code is null.
            If intT1163LineCode > 0 Then
                qAccount = qAccount.Where(Function(X) X.c.Code = intT1163LineCode)
            End If
            ' Integer.MaxValue pushes uncoded accounts after all coded ones, with account number
            ' breaking ties, so code 9600 comes before the "---- " rows.
            lst.AddRange((From X In qAccount.OrderBy(Function(X) If(X.c Is Nothing, Integer.MaxValue, X.c.Code)).ThenBy(Function(X) X.a.AccountNumber) Select New clsLinqAccountReference() With {
                                 .AccountSection = clsLinqAccountReference.enmSection.T1163,
                                 .Col1 = If(X.c Is Nothing, "---- ", CType(X.c.Code, String)),
                                 .Col2 = If(X.c Is Nothing, strCodeText, X.c.Description),
                                 .AccountNumber = X.a.AccountNumber,
                                 .AccountDescription = X.a.Description
                                 }).ToList)
        End Using
    End Sub

End Class
