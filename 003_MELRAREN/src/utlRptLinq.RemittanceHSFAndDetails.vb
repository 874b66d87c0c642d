' Two shared LINQ queries for remittance reporting: one totals a cheque's detail amounts that
' count toward HSF, and the other selects a remittance's detail rows on posted cheques.
Imports ActiveReports.Document

Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns

Imports C1.Win.C1FlexGrid

Imports System.Data.SqlTypes

Imports System.Linq
Imports System.Linq.Dynamic

Imports System.Web.Script.Serialization

Partial Friend Class utlRptLinq

#Region " Declarations "
#End Region

#Region " External "

#End Region

#Region " Internal - Remittances "

    Private Shared Function QueryRemittanceHSF(ByVal dc As clsDbDataContext, ByVal strPayChequeID As String) As Decimal

        ' A detail counts if its DetailType is "V", or if its benefit or pay type has HSF set.
        ' Casting to Decimal? makes Sum return Nothing when no rows match, and GetValueOrDefault
        ' turns that into 0.
        Return (From pcd In dc.PayChequeDetails Where (pcd.DetailType = "V" Or (From b In dc.Benefits Where b.BenefitID = pcd.BenefitID And b.HSF = True).Any Or (From pt In dc.PayTypes Where pt.PayTypeID = pcd.PayTypeID And pt.HSF = True).Any) And pcd.PayChequeID = strPayChequeID Select CType(pcd.Amount, Decimal?)).Sum.GetValueOrDefault

    End Function


    Private Shared Function QueryRemittanceDetails(ByVal dc As clsDbDataContext, ByVal strRemittanceID As String) As IQueryable(Of clsGXPayChequeDetails)

        ' The query is deferred, so dc must still be usable when the caller enumerates it.
        Return From pcd In dc.PayChequeDetails Where pcd.PayrollRemittanceID = strRemittanceID _
            And (From pc In dc.PayCheques Where pc.PayChequeID = pcd.PayChequeID And pc.Posted = True).Any

    End Function

#End Region

#Region "Internal - Any"

#End Region

#Region " Internal - Employees "

#End Region

#Region " Internal - Printing "

#End Region

End Class
