' Holds an ID and a start/end date pair, converts it to and from indented XML through
' DataContractSerializer, and tests whether a date falls inside the range. Both constructors that
' take dates go through SetDates, which orders the pair so StartDate is not after EndDate. The
' fields are public, so code can still assign them later without that ordering. The parameterless
' constructor sets both dates to DateTime.MinValue.
Imports System.IO
Imports System.Runtime.Serialization
Imports System.Xml

<DataContract> Public Class AEDateRange

    <DataMember> Public RangeID As Integer
    <DataMember> Public StartDate As DateTime
    <DataMember> Public EndDate As DateTime

    Public Sub New()
        RangeID = 0
        StartDate = DateTime.MinValue
        EndDate = DateTime.MinValue
    End Sub
    Public Sub New(intRangeID As Integer, dtmStartDate As DateTime, dtmEndDate As DateTime)
        RangeID = intRangeID
        SetDates(dtmStartDate, dtmEndDate)
    End Sub
    Public Sub New(dtmStartDate As DateTime, dtmEndDate As DateTime)
        SetDates(dtmStartDate, dtmEndDate)
    End Sub

    ''' <summary>
    ''' If the start argument is later than the end argument, the two are stored swapped. Equal
    ''' dates are stored as given.
    ''' </summary>
    Private Sub SetDates(dtmStartDate As DateTime, dtmEndDate As DateTime)
        If dtmStartDate > dtmEndDate Then
            Me.StartDate = dtmEndDate
            Me.EndDate = dtmStartDate
        Else
            Me.StartDate = dtmStartDate
            Me.EndDate = dtmEndDate
        End If
    End Sub

    ''' <summary>
    ''' Reads XML such as GetXML writes. The root element must match the AEDateRange data contract,
    ''' or ReadObject throws.
    ''' </summary>
    Public Shared Function Create(strXml As String) As AEDateRange
        Using rdr = XmlReader.Create(New StringReader(strXml))
            Return DirectCast((New DataContractSerializer(GetType(AEDateRange))).ReadObject(rdr), AEDateRange)
        End Using
    End Function
    Public Function GetXML() As String
        Dim settings = New XmlWriterSettings
        settings.Indent = True
        settings.IndentChars = "    "
        ' Line breaks inside text values are written as character entities.
        settings.NewLineHandling = NewLineHandling.Entitize
        Using stringwriter = New StringWriter
            Using writer As XmlWriter = XmlWriter.Create(stringwriter, settings)
                Dim serializer As New DataContractSerializer(GetType(AEDateRange))  'Weird... Must reinitiate the serializer
                serializer.WriteObject(writer, Me)
                ' Flushes the writer first so any buffered XML is in the StringWriter before it is
                ' read.
                writer.Flush()
                Return stringwriter.ToString
            End Using
        End Using
    End Function

    Public Function RangeIncludes(dtmTest As DateTime) As Boolean
        ' Both ends are inclusive: a date equal to StartDate or EndDate returns True.
        If dtmTest < Me.StartDate Or dtmTest > Me.EndDate Then Return False
        Return True
    End Function

End Class   'AEDateRange
