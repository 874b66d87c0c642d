Namespace AEDB
    ''' <summary>
    ''' A list entry: an ID with its text in English and French. Text gives the one of the current
    ''' language (glbCulture), so combos bind DisplayMember "Text" and ValueMember "ID".
    ''' Written from its callers (the static lists in mgrGXStatic, the combo loaders, clsGXCommon).
    ''' </summary>
    Friend Class agxListItemBase(Of T)
        Protected mobjID As T
        Protected mstrEnglishText As String
        Protected mstrFrenchText As String

        ''' <summary>One text for both languages.</summary>
        Public Sub New(ByVal objID As T, ByVal strText As String)
            Me.New(objID, strText, strText)
        End Sub

        Public Sub New(ByVal objID As T, ByVal strTextEnglish As String, ByVal strTextFrench As String)
            mobjID = objID
            mstrEnglishText = strTextEnglish
            mstrFrenchText = strTextFrench
        End Sub

        Public Property ID() As T
            Get
                Return mobjID
            End Get
            Set(ByVal value As T)
                mobjID = value
            End Set
        End Property

        Public ReadOnly Property Text() As String
            Get
                If glbCulture.IsEnglish Then Return mstrEnglishText
                Return mstrFrenchText
            End Get
        End Property

        Public ReadOnly Property EnglishText() As String
            Get
                Return mstrEnglishText
            End Get
        End Property

        Public ReadOnly Property FrenchText() As String
            Get
                Return mstrFrenchText
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    ''' <summary>A list entry with a String ID.</summary>
    Friend Class agxListItemString
        Inherits agxListItemBase(Of String)

        Public Sub New(ByVal strID As String, ByVal strText As String)
            MyBase.New(strID, strText)
        End Sub

        Public Sub New(ByVal strID As String, ByVal strTextEnglish As String, ByVal strTextFrench As String)
            MyBase.New(strID, strTextEnglish, strTextFrench)
        End Sub
    End Class
End Namespace
