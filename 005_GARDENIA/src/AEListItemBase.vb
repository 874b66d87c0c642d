''' <summary>
''' An item of the program's lists: an ID and a text in English and in French. Lists of these are the
''' data sources of the drop-downs, check combos and pickers, which bind the properties named by
''' menmFields.
''' </summary>
Public MustInherit Class AEListItemBase(Of T)
    Implements IComparable

    ''' <summary>
    ''' Names of the bound properties; the names are the same for every T.
    ''' </summary>
    Public Enum menmFields
        ID
        Text
        Name
        Description
    End Enum

#Region "Class Level Fields"
    ''' <summary>
    ''' Subclasses may read and replace the ID, e.g. to hold it as one of their enum values.
    ''' </summary>
    Protected mobjID As T
    Protected mstrEnglishText As String
    Protected mstrFrenchText As String
#End Region

    Public Sub New(objID As T, strEnglishText As String, strFrenchText As String)
        mobjID = objID
        mstrEnglishText = strEnglishText
        mstrFrenchText = strFrenchText
    End Sub

    ''' <summary>
    ''' The one text is shown in both languages.
    ''' </summary>
    Public Sub New(objID As T, strText As String)
        Me.New(objID, strText, strText)
    End Sub

    ''' <summary>
    ''' The ID is its own text, e.g. 25 shows "25".
    ''' </summary>
    Public Sub New(objID As T)
        Me.New(objID, Convert.ToString(objID))
    End Sub

    Public ReadOnly Property ID As T
        Get
            Return mobjID
        End Get
    End Property

    Public ReadOnly Property EnglishText As String
        Get
            Return mstrEnglishText
        End Get
    End Property

    Public ReadOnly Property FrenchText As String
        Get
            Return mstrFrenchText
        End Get
    End Property

    ''' <summary>
    ''' The text of the current language, read each time, so bound lists follow a change of
    ''' language.
    ''' </summary>
    Public ReadOnly Property Text As String
        Get
            If AECulture.IsEnglish Then
                Return mstrEnglishText
            Else
                Return mstrFrenchText
            End If
        End Get
    End Property

    ''' <summary>
    ''' The picker's name column binds this.
    ''' </summary>
    Public ReadOnly Property Name As String
        Get
            Return Text
        End Get
    End Property

    ''' <summary>
    ''' Description columns of the drop-downs bind this.
    ''' </summary>
    Public ReadOnly Property Description As String
        Get
            Return Text
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return Text
    End Function

    ''' <summary>
    ''' Lists sort by the text of the current language, as they are shown.
    ''' </summary>
    Public Function CompareTo(obj As Object) As Integer Implements IComparable.CompareTo
        If obj Is Nothing Then Return 1
        Return String.Compare(Text, DirectCast(obj, AEListItemBase(Of T)).Text, StringComparison.CurrentCulture)
    End Function

End Class
