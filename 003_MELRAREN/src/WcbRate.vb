''' <summary>
''' Holds one provincial rate record: an effective date as text, a maximum, English and French
''' names, and entity bookkeeping fields. It has no constructor or logic of its own.
''' </summary>
Friend Class WcbRate

    Public Property Province As String
    Public Property EffectiveDate As String
    Public Property Max As Decimal
    Public Property NameEnglish As String
    Public Property NameFrench As String
    Public Property UpdatedBy As String

#Region " Entity Properties"
    Public Property Id As String
    Public Property CreatedAt As DateTimeOffset?
    Public Property UpdatedAt As DateTimeOffset?
    Public Property Deleted As Boolean
    Public Property Version As Byte()
#End Region

End Class
