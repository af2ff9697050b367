''' <summary>
''' Loads resources embedded in the executing assembly, looked up by the assembly's name, a dot and
''' the given name. It can return a raw stream, a parsed XML schema or an XML document. The schema
''' and document loaders dispose their stream and return an empty object when the resource is
''' absent.
''' </summary>
Public Class Common
    Public Const DATA_XSD As String = "DataFile.XSD"
    Public Const DATA_XML As String = "DataFile.XML"

    Public Enum EmployeeStatus
        None
        Current
        LeftThisPeriod
        LeftThisYear
        LeftPreviousYear
    End Enum

    Public Enum Products
        None
        PAYEMaster
        HRManager
        Earnie
        IPP   'Idea Paper Publisher
        IPB   'Idea Paper Builder
        IBP   'Idea Builder Pro
        ''' <summary>
        ''' These aliases reuse the values 4, 5 and 6, so each one compares equal to its original
        ''' member; EmployeeSelfService therefore gets 7.
        ''' </summary>
        PayPac = IPP
        BrarozoPayroll = IPB
        BrarozoBureauPayroll = IBP
        EmployeeSelfService
    End Enum

    Public Function GetStream(ByVal ResourceName As String) As IO.Stream
        Dim FS As IO.Stream
        Dim A As Reflection.Assembly

        A = Reflection.Assembly.GetExecutingAssembly
        ' Returns Nothing when no resource has that name; the caller owns the stream and must
        ' dispose it.
        FS = A.GetManifestResourceStream(A.GetName.Name.ToString & "." & ResourceName)
        Return FS
    End Function

    Public Function LoadSchema(ByVal SchemaName As String) As Xml.Schema.XmlSchema
        Dim Sc As New Xml.Schema.XmlSchema
        Dim FS As IO.Stream
        Dim A As Reflection.Assembly

        A = Reflection.Assembly.GetExecutingAssembly
        FS = A.GetManifestResourceStream(A.GetName.Name.ToString & "." & SchemaName)
        If Not FS Is Nothing Then
            Try
                Dim LoadedSchema As Xml.Schema.XmlSchema = Xml.Schema.XmlSchema.Read(FS, AddressOf valEventHandler)
                ' Keeps the empty schema made above if Read yields nothing.
                If LoadedSchema IsNot Nothing Then Sc = LoadedSchema
            Finally
                FS.Dispose()
            End Try
        End If

        Return Sc
    End Function

    Public Function LoadXML(ByVal XMLName As String) As Xml.XmlDocument
        Dim Doc As New Xml.XmlDocument
        Dim FS As IO.Stream
        Dim A As Reflection.Assembly

        ' With no resolver, external references in the loaded XML are not fetched.
        Doc.XmlResolver = Nothing
        A = Reflection.Assembly.GetExecutingAssembly
        ' This name carries an extra "Brarozo.Cyvovan." prefix that GetStream and LoadSchema do
        ' not use. A missing resource returns an empty document.
        FS = A.GetManifestResourceStream("Brarozo.Cyvovan." & A.GetName.Name.ToString & "." & XMLName)
        If Not FS Is Nothing Then
            Try
                Doc.Load(FS)
            Finally
                FS.Dispose()
            End Try
        End If

        Return Doc
    End Function

    Private Sub valEventHandler(ByVal sender As Object, ByVal e As Xml.Schema.ValidationEventArgs)
        ' Schema errors come here rather than being thrown, so reading carries on after the
        ' message.
        MsgBox("Error Reading Schema: " & e.Message)
    End Sub
End Class
