''' <summary>
''' Job I (pay cheques): the deductions of a regular cheque are those of CRA's T4127 periodic
''' formulas with the 2025 figures CRA.xml ships (CPP 5.95 % above the 3,500 exemption, EI 1.64 %,
''' federal 15 % with the 1,471 employment amount, Alberta 10 %).
''' </summary>
Public Class PayChequeTests

    <Fact>
    Public Sub ChequeTakesCppEiAndIncomeTaxOfTheShippedRates()
        Using objFile As New PayrollFile(2000D)
            Dim dicDeductions As Dictionary(Of String, Decimal) = objFile.PayCheque(New Date(2025, 3, 14))

            Const P As Decimal = 26D, I As Decimal = 2000D
            Dim C As Decimal = Round(0.0595D * (I - 3500D / P))                                 ' 110.99
            Dim EI As Decimal = Round(0.0164D * I)                                              ' 32.80
            Dim A As Decimal = P * (I - C * (0.0595D - 0.0495D) / 0.0595D)                      ' income less the enhanced CPP (F5)
            Dim K2 As Decimal = Math.Min(P * C * 0.0495D / 0.0595D, 3356.1D) + Math.Min(P * EI, 1077.48D)
            Dim T3 As Decimal = 0.15D * A - 0.15D * PayrollFile.TD1Federal - 0.15D * K2 - 0.15D * Math.Min(A, 1471D)
            Dim T4 As Decimal = 0.1D * A - 0.1D * PayrollFile.TD1Alberta - 0.1D * K2

            Assert.Equal(C, dicDeductions("C"))
            Assert.Equal(EI, dicDeductions("E"))
            Assert.Equal(Round(T3 / P), dicDeductions("F"))                                     ' 176.89
            Assert.Equal(Round(T4 / P), dicDeductions("P"))                                     ' 99.76
        End Using
    End Sub

    ''' <summary>
    ''' A cheque dated past the tables is flagged (the payroll entry screen warns before using the
    ''' latest tables); a date the tables cover passes.
    ''' </summary>
    <Fact>
    Public Sub ChequeDateOutsideTheRateTablesIsFlagged()
        NewDataFile.InstallCommonSettings()
        glbCulture.SetLanguage("en")                    ' as the program's startup does
        glbError.ClearError()
        Assert.True(mgrCRA.CheckCRA(New Date(2025, 8, 15)))
        Assert.False(mgrCRA.CheckCRA(New Date(2031, 1, 15)))
        Assert.Equal(CInt(utlMsgBase.CRA.ErCRAVersionNotFound), glbError.ErrorCode)
        glbError.ClearError()
    End Sub

    Friend Shared Function Round(ByVal decAmount As Decimal) As Decimal
        Return Math.Round(decAmount, 2, MidpointRounding.AwayFromZero)
    End Function

End Class
