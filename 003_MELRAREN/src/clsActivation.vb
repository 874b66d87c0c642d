' Holds activation details and converts them to and from XML text with DataContractSerializer:
' Create builds an instance from a string and GetXML writes the current instance back out. The
' constructor sets the starting values for a new, not-activated record tied to the given drive
' serial number. Only fields marked DataMember go through the XML, so the ProgID enum is not part
' of it.
Imports System.Runtime.Serialization
Imports System.Xml
Imports System.IO
Imports System.Security.Cryptography

<DataContract> _
Friend Class clsActivation
    Public Enum ProgID
        AEF = 1
        Payroll = 2
        Demo = 3
    End Enum

    <DataMember> Public VersionCreatedBy As Integer
    <DataMember> Public VersionUpdatedBy As Integer
    <DataMember> Public HardDriveSerialNumber As Integer
    <DataMember> Public SerialNumber As String = String.Empty
    <DataMember> Public ActivationMode As mgrGXStatic.genmActivationMode
	<DataMember> Public PayrollActivationMode As mgrGXStatic.genmPayrollActivationMode
    <DataMember> Public EmailAddress As String  'not used in this object but will ensure compatability with QTP app
    ''' <summary>
    ''' DataContractSerializer builds objects without running constructors or field initializers, so
    ''' these values apply only to objects created with New, never to ones from Create.
    ''' </summary>
    Public Sub New(intHardDriveSerialNumber As Integer)
        Me.VersionCreatedBy = 202603
        Me.HardDriveSerialNumber = intHardDriveSerialNumber
        Me.SerialNumber = "0000-00-0000"
        Me.ActivationMode = mgrGXStatic.genmActivationMode.NotActivated
		Me.PayrollActivationMode = mgrGXStatic.genmPayrollActivationMode.NotActivated
    End Sub

    Public Shared Function Create(strXml As String) As clsActivation
        Using xmlRead As XmlReader = XmlReader.Create(New StringReader(strXml))
            Dim s As New DataContractSerializer(GetType(clsActivation))
            ' ReadObject throws on malformed XML or a wrong root element; members absent from the
            ' XML keep their default values.
            Return CType(s.ReadObject(xmlRead), clsActivation)
        End Using
    End Function

    Public Function GetXML() As String
        Dim objWriterSettings As New XmlWriterSettings()
        objWriterSettings.Indent = True
        objWriterSettings.IndentChars = "    " 'new line handling 
        ' Entitize writes line breaks inside values as character entities, so they come back
        ' unchanged through Create.
        objWriterSettings.NewLineHandling = NewLineHandling.Entitize
        Using StringWriter As New StringWriter()
            Using objXmlWriter As XmlWriter = XmlWriter.Create(StringWriter, objWriterSettings)
                Dim s As New DataContractSerializer(GetType(clsActivation))
                s.WriteObject(objXmlWriter, Me)
                ' Flush pushes buffered output into the StringWriter before it is read; without it
                ' the returned string could be cut short.
                objXmlWriter.Flush()
                Return StringWriter.ToString()
            End Using
        End Using
    End Function

End Class
