Namespace AEDB
    ''' <summary>A list entry with an Integer ID (see agxListItemBase).</summary>
    Friend Class agxListItemInteger
        Inherits agxListItemBase(Of Integer)

        ''' <summary>
        ''' Passes one text to the base, which stores it as both English and French, so Text returns
        ''' it in either language.
        ''' </summary>
        Public Sub New(ByVal intID As Integer, ByVal strText As String)
            MyBase.New(intID, strText)
        End Sub

        ''' <summary>
        ''' The base Text property picks one of these texts by glbCulture.IsEnglish on each read.
        ''' </summary>
        Public Sub New(ByVal intID As Integer, ByVal strTextEnglish As String, ByVal strTextFrench As String)
            MyBase.New(intID, strTextEnglish, strTextFrench)
        End Sub
    End Class
End Namespace
