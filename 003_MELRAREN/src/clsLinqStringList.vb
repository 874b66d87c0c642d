''' <summary>
''' Wraps one line of text, with a Line setter that turns Nothing into String.Empty and trims any
''' other value.
''' </summary>
Friend Class clsLinqStringList

    Public Enum enmcols
        Line = 0
    End Enum

#Region " Variable Declarations "

    Protected mstrLine As String

    Public Property Line() As String
        Get
            Return mstrLine
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrLine = String.Empty
            Else
                mstrLine = Value.Trim()
            End If
        End Set
    End Property

#End Region

    Public Sub New(ByVal strLine As String)
        ' The constructor writes the field directly and bypasses the setter. New("  ab ") reads
        ' back "  ab ", and New(Nothing) reads back Nothing until Line is assigned.
        mstrLine = strLine
    End Sub

End Class
