''' <summary>
''' Holds a column's name and grid width as a pair, set together through the constructor and
''' changeable afterwards through the two properties. ToString returns the name, so a list or combo
''' box holding these objects shows the column name. The nested enum names the two fields in order,
''' with ColName as 0 and ColWidth as 1.
''' </summary>
Public Class AECol

#Region "  **  Variables  ** "

    Protected mstrColName As String : ' column name/id
    Protected mintColWidth As Integer ' grid col width

#End Region

#Region "  **  Properities  ** "

    Public Property ColName() As String
        Get
            Return mstrColName
        End Get
        Set(ByVal value As String)
            mstrColName = value
        End Set
    End Property

    Public Property ColWidth() As Integer
        Get
            Return mintColWidth
        End Get
        Set(ByVal value As Integer)
            mintColWidth = value
        End Set
    End Property

#End Region

    Public Sub New(ByVal strColName As String, ByVal intColWidth As Integer)

        mstrColName = strColName
        mintColWidth = intColWidth

    End Sub

    Public Overrides Function ToString() As String
        Return ColName
    End Function

    Public Enum menmFields
        ColName
        ColWidth
    End Enum

End Class
