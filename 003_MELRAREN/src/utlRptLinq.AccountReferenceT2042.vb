' Appends the T2042 section rows of the account reference report to the caller's list: accounts
' with TypeCode I, E or J and ClassCode D or S, each paired with its T2042 code when one exists.
Partial Friend Class utlRptLinq
    Private Shared Sub GetReportDataAccountReferenceT2042(ByVal lst As List(Of clsLinqAccountReference))

        Dim strMsgStrSection = utlMsg.GetString(424547130, "", "", "")

        Using dc = glbConnections.Connection.CreateDataContext

            ' DefaultIfEmpty makes this a left join, so an account without a code still appears
            ' with c as Nothing, and Integer.MaxValue sorts those accounts after every coded one,
            ' then by account number.
            Dim qry = From a In dc.Accounts _
            From c In dc.T2042Codes.Where(Function(X) X.T2042CodeID = a.T2042CodeID).DefaultIfEmpty() _
            Where (a.TypeCode = "I" Or a.TypeCode = "E" Or _
            a.TypeCode = "J") And (a.ClassCode = "D" Or a.ClassCode = "S") Order By If(c Is Nothing, Integer.MaxValue, _
            c.Code), a.AccountNumber
            ' ToList runs the query before End Using disposes the data context.
            lst.AddRange(qry.Select(Function(X) _
                New clsLinqAccountReference With _
                        {
                            .AccountSection = clsLinqAccountReference.enmSection.T2042,
                            .Col1 = If(X.c IsNot Nothing, CStr(X.c.Code), "---- ") _
                            , .Col2 = If(X.c IsNot Nothing, X.c.Description, strMsgStrSection) _
                            , .AccountNumber = X.a.AccountNumber _
                            , .AccountDescription = X.a.Description _
                    }).ToList())

        End Using

    End Sub

End Class
