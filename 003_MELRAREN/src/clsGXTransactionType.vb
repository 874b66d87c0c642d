''' <summary>
''' This class is used to determine the type of global transaction
''' </summary>
''' <remarks></remarks>
Friend Class clsGXTransactionType

    Inherits GARDENIA.AEListItemString

#Region " Class Variables "

    ''' <summary>
    ''' Holds one-character detail type codes joined into a single string in the order they were
    ''' appended; it is rebuilt from the ID whenever the object is constructed.
    ''' </summary>
    Protected mstrValidDetailTypes As String = String.Empty
    Protected mstrHeaderDetailType As String = String.Empty
    Protected mstrDefaultColumn As String = String.Empty

#End Region

#Region " Class Properties "

    ''' <summary>
    ''' The setter can replace the list built at construction; nothing in this class rebuilds it
    ''' afterwards, so a value set here stays until it is set again.
    ''' </summary>
    Public Property ValidDetailTypes() As String
        Get
            Return mstrValidDetailTypes
        End Get
        Set(ByVal strValidDetailTypes As String)
            mstrValidDetailTypes = strValidDetailTypes
        End Set
    End Property

    Public Property HeaderDetailType() As String
        Get
            Return mstrHeaderDetailType
        End Get
        Set(ByVal strHeaderDetailType As String)
            mstrHeaderDetailType = strHeaderDetailType
        End Set
    End Property

    Public Property DefaultColumn() As String
        Get
            Return mstrDefaultColumn
        End Get
        Set(ByVal strDefaultColumn As String)
            mstrDefaultColumn = strDefaultColumn
        End Set
    End Property

#End Region

#Region " Class New / Destroy "

    Public Sub New(ByVal strID As String, _
                    ByVal strTextEnglish As String, _
                    ByVal strTextFrench As String, _
                    ByVal strHeaderDetailType As String, _
                    ByVal strDefaultColumn As String)

        ' Base construction comes first because GetValidDetailTypes below selects on the inherited
        ' ID property.
        MyBase.New(strID, strTextEnglish, strTextFrench)

        ' Header detail type and default column are stored as given, with no check against the
        ' valid list built next.
        mstrHeaderDetailType = strHeaderDetailType
        mstrDefaultColumn = strDefaultColumn
        ' Runs last, after both fields are stored; the resulting list depends only on the ID.
        Call GetValidDetailTypes()

    End Sub

#End Region

#Region " Class Functions "

    Private Sub GetValidDetailTypes()

        ' Starting from empty means an ID that matches no case leaves the list empty rather than
        ' keeping an earlier value.
        mstrValidDetailTypes = String.Empty

        ' Each case compares the whole ID string, so an ID longer than one character matches no
        ' case and the list stays empty.
        Select Case Me.ID

            Case "O"
                mstrValidDetailTypes &= "O"
                Return

            Case "G"
                mstrValidDetailTypes &= "J"
                Return

            ' For example, ID "W" yields the 19-character string "EICFNLAKQDSHYMW1245".
            Case "W"
                mstrValidDetailTypes &= "E"
                mstrValidDetailTypes &= "I"
                mstrValidDetailTypes &= "C"
                mstrValidDetailTypes &= "F"
                mstrValidDetailTypes &= "N"
                mstrValidDetailTypes &= "L"
                mstrValidDetailTypes &= "A"
                mstrValidDetailTypes &= "K"
                mstrValidDetailTypes &= "Q"
                mstrValidDetailTypes &= "D"
                mstrValidDetailTypes &= "S"
                mstrValidDetailTypes &= "H"
                mstrValidDetailTypes &= "Y"
                mstrValidDetailTypes &= "M"
                mstrValidDetailTypes &= "W"
                mstrValidDetailTypes &= "1"
                mstrValidDetailTypes &= "2"
                mstrValidDetailTypes &= "4"
                mstrValidDetailTypes &= "5"
                Return

            ' ID "D" gives the same sequence as "W" without the last two codes:
            ' "EICFNLAKQDSHYMW12", 17 characters.
            Case "D"
                mstrValidDetailTypes &= "E"
                mstrValidDetailTypes &= "I"
                mstrValidDetailTypes &= "C"
                mstrValidDetailTypes &= "F"
                mstrValidDetailTypes &= "N"
                mstrValidDetailTypes &= "L"
                mstrValidDetailTypes &= "A"
                mstrValidDetailTypes &= "K"
                mstrValidDetailTypes &= "Q"
                mstrValidDetailTypes &= "D"
                mstrValidDetailTypes &= "S"
                mstrValidDetailTypes &= "H"
                mstrValidDetailTypes &= "Y"
                mstrValidDetailTypes &= "M"
                mstrValidDetailTypes &= "W"
                mstrValidDetailTypes &= "1"
                mstrValidDetailTypes &= "2"
                Return

            Case "I"
                mstrValidDetailTypes &= "V"
                Return

            ' Two codes, giving "B3".
            Case "B"
                mstrValidDetailTypes &= "B"
                mstrValidDetailTypes &= "3"
                Return

            ' Like "D" but without Q, Y, 1 and 2: "EICFNLAKDSHMW", 13 characters.
            Case "P"
                mstrValidDetailTypes &= "E"
                mstrValidDetailTypes &= "I"
                mstrValidDetailTypes &= "C"
                mstrValidDetailTypes &= "F"
                mstrValidDetailTypes &= "N"
                mstrValidDetailTypes &= "L"
                mstrValidDetailTypes &= "A"
                mstrValidDetailTypes &= "K"
                mstrValidDetailTypes &= "D"
                mstrValidDetailTypes &= "S"
                mstrValidDetailTypes &= "H"
                mstrValidDetailTypes &= "M"
                mstrValidDetailTypes &= "W"
                Return

            ' Gives "IEFKDSNM", the same letters as in other cases but in a different order.
            Case "R"
                mstrValidDetailTypes &= "I"
                mstrValidDetailTypes &= "E"
                mstrValidDetailTypes &= "F"
                mstrValidDetailTypes &= "K"
                mstrValidDetailTypes &= "D"
                mstrValidDetailTypes &= "S"
                mstrValidDetailTypes &= "N"
                mstrValidDetailTypes &= "M"
                Return

            ' There is no Return here; control simply leaves the Select Case, so the result
            ' "EAKDSMWI" is the same as it would be with one.
            Case "E"
                mstrValidDetailTypes &= "E"
                mstrValidDetailTypes &= "A"
                mstrValidDetailTypes &= "K"
                mstrValidDetailTypes &= "D"
                mstrValidDetailTypes &= "S"
                mstrValidDetailTypes &= "M"
                mstrValidDetailTypes &= "W"
                mstrValidDetailTypes &= "I"

        End Select

    End Sub

#End Region

End Class
