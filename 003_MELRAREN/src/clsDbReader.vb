Imports System.Data.SqlServerCe

''' <summary>
''' Thin wrapper over a SqlCeDataReader that turns database nulls into fixed defaults, so callers
''' never see DBNull. Columns are addressed by ordinal, so the indexes passed in must match the
''' column order of the query.
''' </summary>
Friend Class clsDbReader

    ''' <summary>
    ''' The caller supplies the reader, but Close and Dispose here act on it, so this wrapper ends
    ''' up owning it.
    ''' </summary>
    Private mobjDataReader As SqlCeDataReader  ''//global object to read the datatable values


#Region "DbReaderConstructor"
    ''' <summary>
    ''' assign the passed parameter to the private object
    ''' </summary>
    Public Sub New(ByRef objDataReader As SqlCeDataReader)

        ''//directly assign the object

        mobjDataReader = objDataReader
    End Sub
#End Region

#Region "Mapping Values into the passed variable"
    ''' <summary>
    ''' function map the value of given index and assign to passed variable
    ''' </summary>
    Public Sub MapValue(ByRef strValue As String, ByVal intIndex As Integer)

        ' A null column gives String.Empty, so an empty stored string and a null cannot be told
        ' apart.
        If mobjDataReader.IsDBNull(intIndex) = False Then
            ' ''//assign the value if it is not null

            If TypeOf (mobjDataReader.Item(intIndex)) Is Guid Then
                ' Guid columns are turned into their text form. Any other non-string column type
                ' makes GetString throw InvalidCastException.
                strValue = mobjDataReader.GetGuid(intIndex).ToString()
            Else
                strValue = mobjDataReader.GetString(intIndex)
            End If
        Else
            strValue = String.Empty
        End If

    End Sub
    ''' <summary>
    ''' function map the value of given index and assign to passed variable
    ''' </summary>
    Public Sub MapValue(ByRef intValue As Integer, ByVal intIndex As Integer)

        If Not mobjDataReader.IsDBNull(intIndex) Then
            ' ''//assign the value if it is not null
            intValue = mobjDataReader.GetInt32(intIndex)
        Else
            intValue = 0
        End If

    End Sub
    ''' <summary>
    ''' function map the value of given index and assign to passed variable
    ''' </summary>
    Public Sub MapValue(ByRef intValue As Integer?, ByVal intIndex As Integer)

        If Not mobjDataReader.IsDBNull(intIndex) Then
            ' ''//assign the value if it is not null
            intValue = mobjDataReader.GetInt32(intIndex)
        Else
            intValue = Nothing
        End If

    End Sub
    ''' <summary>
    ''' function map the value of given index and assign to passed variable
    ''' </summary>
    Public Sub MapValue(ByRef intValue As Short, ByVal intIndex As Integer)

        If Not mobjDataReader.IsDBNull(intIndex) Then
            ' ''//assign the value if it is not null
            intValue = mobjDataReader.GetInt16(intIndex)
        Else
            intValue = 0
        End If

    End Sub
    ''' <summary>
    ''' function map the value of given index and assign to passed variable
    ''' </summary>
    Public Sub MapValue(ByRef decValue As Decimal, ByVal intIndex As Integer)

        If Not mobjDataReader.IsDBNull(intIndex) Then
            ' ''//assign the value if it is not null
            decValue = mobjDataReader.GetDecimal(intIndex)
        Else
            decValue = 0
        End If

    End Sub
    ''' <summary>
    ''' map the value of give index and assign to passed boolean variable
    ''' </summary>
    Public Sub MapValue(ByRef blnValue As Boolean, ByVal intIndex As Integer)

        If Not mobjDataReader.IsDBNull(intIndex) Then
            ' ''//assign the value if it is not null
            blnValue = mobjDataReader.GetBoolean(intIndex)
        Else
            blnValue = False
        End If

    End Sub
    ''' <summary>
    ''' function map the value of given index and assign to passed variable
    ''' </summary>
    Public Sub MapValue(ByRef dtmValue As Date, ByVal intIndex As Integer)

        If Not mobjDataReader.IsDBNull(intIndex) Then
            ' ''//assign the value if it is not null
            dtmValue = mobjDataReader.GetDateTime(intIndex)

        Else
            ' Null dates become cndtEmptyDate, so callers should compare against that constant
            ' rather than test for Nothing.
            dtmValue = cndtEmptyDate
        End If

    End Sub
    ''' <summary>
    ''' function map the value of given index and assign to passed variable
    ''' </summary>
    Public Sub MapValue(ByRef bytValue As Byte(), ByVal intIndex As Integer)

        ' ''//assign the value if it is not null
        If mobjDataReader.IsDBNull(intIndex) = False Then

            ' A null column leaves Nothing, so callers must test the array before reading it.
            bytValue = CType(mobjDataReader.GetValue(intIndex), Byte())

        Else

            bytValue = Nothing

        End If

    End Sub
#End Region

#Region "Read"
    ''' <summary>
    ''' read the datatable
    ''' </summary>
    Public Function Read() As Boolean

        ''//return the result of the read
        Return mobjDataReader.Read()

    End Function
#End Region

#Region "Close"
    ''' <summary>
    ''' close the datareader
    ''' </summary>
    Public Sub Close()

        ''//close the datareader
        mobjDataReader.Close()

    End Sub
#End Region

#Region "Dispose"
    ''' <summary>
    ''' dispose the dataReader objects
    ''' </summary>
    Public Sub Dispose()

        ''//dispose the dataReader
        mobjDataReader.Dispose()

        ''//nothing the object
        mobjDataReader = Nothing
    End Sub

#End Region

#Region "GetValue String"
    ''' <summary>
    ''' function map the value of given index value and returns the values as string
    ''' </summary>
    Public Function GetValueString(ByVal intIndex As Integer) As String

        ''//get value
        If Not mobjDataReader.IsDBNull(intIndex) Then
            ''//map the value to string varaibel 
            Return CType(mobjDataReader.Item(intIndex), String)
        Else
            ' Non-null values go through CType rather than GetString. Non-string columns therefore
            ' follow CType conversion rules instead of throwing as MapValue does.
            Return String.Empty
        End If

    End Function

#End Region

#Region "GetValue Integer"
    ''' <summary>
    ''' function map the value of given index value and returns the values as integer
    ''' </summary>
    Public Function GetValueInteger(ByVal intIndex As Integer) As Integer

        ''//get value
        If Not mobjDataReader.IsDBNull(intIndex) Then
            ''//map the value to integer variable 
            Return mobjDataReader.GetInt32(intIndex)
        Else
            Return 0
        End If

    End Function
#End Region

#Region "GetValue Decimal"
    ''' <summary>
    ''' function map the value of given index value and returns the values as decimal
    ''' </summary>
    Public Function GetValueDecimal(ByVal intIndex As Integer) As Decimal

        ''//get value
        '' ''//assign the value if it is not null
        If Not mobjDataReader.IsDBNull(intIndex) Then
            Return mobjDataReader.GetDecimal(intIndex)
        Else
            Return 0
        End If

    End Function
#End Region

#Region "GetValue Boolean"
    ''' <summary>
    ''' function map the value of given index value and returns the values as boolean
    ''' </summary>
    Public Function GetValueBoolean(ByVal intIndex As Integer) As Boolean

        ''//get value
        '' ''//assign the value if it is not null
        If Not mobjDataReader.IsDBNull(intIndex) Then
            Return mobjDataReader.GetBoolean(intIndex)
        Else
            Return False
        End If
    End Function
#End Region

#Region "GetValue DateTime"
    ''' <summary>
    ''' function map the value of given index value and returns the values as DateTime
    ''' </summary>
    Public Function GetValueDateTime(ByVal intIndex As Integer) As Date

        ''//get value
        '' ''//assign the value if it is not null
        If Not mobjDataReader.IsDBNull(intIndex) Then
            Return mobjDataReader.GetDateTime(intIndex)
        Else
            Return cndtEmptyDate
        End If
    End Function
#End Region

#Region "GetValue Byte"
    ''' <summary>
    ''' get the byte array from datareader index
    ''' </summary>
    Public Function GetValueByte(ByVal intIndex As Integer) As Byte()

        ''//assign the value if it is not null
        If Not mobjDataReader.IsDBNull(intIndex) Then
            Return CType(mobjDataReader.Item(intIndex), Byte())
        Else
            Return Nothing
        End If

    End Function
#End Region

#Region "GetValue Guid"
    Public Function GetValueGuid(ByVal intIndex As Integer) As Guid

        ''//assign the value if it is not null
        If Not mobjDataReader.IsDBNull(intIndex) Then
            ' Item returns an Object that is unboxed to Guid here, so a non-Guid column throws at
            ' run time.
            Return Me.mobjDataReader.Item(intIndex)
        Else
            ' A null column and a stored empty Guid both come back as Guid.Empty.
            Return Guid.Empty
        End If
    End Function
#End Region

#Region "GetValue Double"
    Public Function GetValueDouble(ByVal intIndex As Integer) As Double

        ''//assign the value if it is not null
        If Not mobjDataReader.IsDBNull(intIndex) Then
            Return mobjDataReader.GetDouble(intIndex)
        Else
            ' Nothing assigned to a Double is 0.0, so a null column reads as zero.
            Return Nothing
        End If
    End Function
#End Region


End Class
