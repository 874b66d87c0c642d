''' <summary>
''' Holds one balance figure identified by account, crop year and commodity. Each property stores
''' and returns its backing field unchanged, except Balance, whose getter passes the stored value
''' through utlCmn.Round with 2 on every read.
''' </summary>
Friend Class clsCommoditiesBalance

    Protected mstrAccountID As String
    Protected mintCropYear As Integer
    Protected mstrCommodityId As String
    Protected mdecBalance As Decimal

    Public Property AccountID() As String
        Get
            AccountID = mstrAccountID
        End Get
        Set(ByVal Value As String)
            mstrAccountID = Value
        End Set
    End Property

    Public Property CropYear() As Integer
        Get
            CropYear = mintCropYear
        End Get
        Set(ByVal Value As Integer)
            mintCropYear = Value
        End Set
    End Property
    Public Property CommodityId() As String
        Get
            CommodityId = mstrCommodityId
        End Get
        Set(ByVal Value As String)
            mstrCommodityId = Value
        End Set
    End Property
    Public Property Balance() As Decimal
        Get
            ' The field keeps the unrounded value, so reading Balance and assigning it back
            ' replaces the stored figure with the rounded one.
            Balance = utlCmn.Round(mdecBalance, 2)
        End Get
        Set(ByVal Value As Decimal)
            mdecBalance = Value
        End Set
    End Property
End Class
