Public Class Config

    Private sPath As String
    Private sProgName As String
    Private sStrippedProgName As String
    Private fiConfig As IO.FileInfo

    'Set some variables for use in the Config Class. Set the name of the config file....this should not change!
    Private Const CONFIG_NAME As String = "/Config.xml"

    Public Sub New(ByVal StartupPath As String, ByVal ProgramName As String)
        'make sure that we have the correct "Config.xml" file loaded as we run the app
        sPath = Globals.ConfigPath

        'set the Program name variable for later use
        sProgName = ProgramName
        ' XML element names cannot contain spaces, so "Payroll Manager" becomes the element
        ' "Payroll_Manager".
        sStrippedProgName = sProgName.Replace(" ", "_")

        'set the the file Info
        fiConfig = New IO.FileInfo(Globals.ConfigPath & CONFIG_NAME)
    End Sub

    Public Function ConfigExists() As Boolean
        Return IO.File.Exists(sPath & CONFIG_NAME)
    End Function


    ''' <summary>
    ''' Returns Nothing when the file, section or key is absent. Returns "" only if the file
    ''' vanishes between the existence check and the load.
    ''' </summary>
    Public Function ReadConfigFile(ByRef sSection As String, ByRef sKeyWord As String) As String
        Dim sIniText As String
        Dim xmlConfig As Xml.XmlDocument = New Xml.XmlDocument()
        ' No external DTD or entity is fetched while loading.
        xmlConfig.XmlResolver = Nothing

        If ConfigExists() Then
            Try
                'load the config file
                xmlConfig.Load(fiConfig.FullName)
            Catch ex As IO.FileNotFoundException
                'reading the config file failed as the file can not be found or does not exist
                'to be honest this should never happen as the we are testing if the file exist
                'above so just trap it and bail out..nothing more we can do
                Return ""
            Catch ex As Xml.XmlException
                'we found a config file, but it is corrupt in some way (or we can't read it)
                MsgBox("Error reading XML", , sProgName)
            End Try

            Try
                'iterate through our config until we find the "appSettings" element and then
                'iterate through those to find out section we are after

                Dim xmlHeading As Xml.XmlNode


                Dim xmlRoot As Xml.XmlNode = xmlConfig.DocumentElement

                ' Expected layout: <config><Configuration><Prog_Name><appSettings><SECTION
                ' KEY="value"/>. Each level is checked so a partial file returns Nothing
                ' instead of throwing.
                If xmlRoot("Configuration") IsNot Nothing Then
                    If xmlRoot("Configuration").Item(sStrippedProgName) IsNot Nothing Then
                        If xmlRoot("Configuration").Item(sStrippedProgName).Item("appSettings") IsNot Nothing Then
                            For Each xmlHeading In xmlRoot("Configuration").Item(sStrippedProgName).Item("appSettings")
                                ' Section and key are matched upper-cased and XML names are
                                ' case-sensitive, so lower-case names written by hand are
                                ' never found.
                                If (xmlHeading.Name = sSection.ToUpper) Then   'Read the Attributes of the section
                                    If xmlHeading.Attributes.GetNamedItem(sKeyWord.ToUpper) IsNot Nothing Then
                                        ' The loop does not stop on a match, so if a section
                                        ' appears twice the value from the last one wins.
                                        sIniText = xmlHeading.Attributes.GetNamedItem(sKeyWord.ToUpper).Value
                                    End If

                                End If
                            Next xmlHeading
                        End If
                    End If
                End If
            Catch ex As Exception
                MsgBox("Unable to get " & sKeyWord & " from " & sSection & vbCrLf & ex.Message, , sProgName)
            End Try
        End If

        Return sIniText
    End Function

    ''' <summary>
    ''' Always returns 0. Success is shown only by the file being saved.
    ''' </summary>
    Public Function WriteConfigFile(ByRef sSection As String, ByRef sKeyWord As String, ByRef sIniText As String) As Long
        Dim bFileModified As Boolean = False

        Dim xmlConfig As Xml.XmlDocument = New Xml.XmlDocument()
        xmlConfig.XmlResolver = Nothing

        Dim xmlRoot As Xml.XmlNode
        Dim xmlNode As Xml.XmlNode


        Try
            xmlConfig.Load(sPath & CONFIG_NAME)
        Catch ex As IO.FileNotFoundException
            'file not found so create the base of the file and add it
            xmlConfig.LoadXml("<config/>")
            Dim xmlDecl As Xml.XmlDeclaration = xmlConfig.CreateXmlDeclaration("1.0", Nothing, Nothing)
            xmlRoot = xmlConfig.DocumentElement
            xmlConfig.InsertBefore(xmlDecl, xmlRoot)
        Catch ex As Xml.XmlException
            'we found a config file, but it is corrupt in some way (or we can't read it)
            MsgBox("Error reading XML", , sProgName)
        End Try

        Try


            xmlRoot = xmlConfig.DocumentElement

            ' Each missing level of Configuration/program/appSettings is created in order,
            ' because each step indexes the one before it.
            If xmlRoot("Configuration") Is Nothing Then
                xmlRoot.AppendChild(xmlConfig.CreateElement("Configuration"))
            End If

            If xmlRoot("Configuration").Item(sStrippedProgName) Is Nothing Then
                xmlRoot("Configuration").AppendChild(xmlConfig.CreateElement(sStrippedProgName))
            End If

            If xmlRoot("Configuration").Item(sStrippedProgName).Item("appSettings") Is Nothing Then
                xmlRoot("Configuration").Item(sStrippedProgName).AppendChild(xmlConfig.CreateElement("appSettings"))
            End If

            For Each xmlNode In xmlRoot("Configuration").Item(sStrippedProgName).Item("appSettings")


                If (xmlNode.Name = sSection.ToUpper) Then   'Read the Attributes of the the Node

                    Exit For

                Else

                    xmlNode = xmlNode.NextSibling

                End If

            Next xmlNode

            ' No section matched, so a new upper-cased section element is added under
            ' appSettings.
            If xmlNode Is Nothing Then
                xmlNode = xmlConfig.CreateElement(sSection.ToUpper)
                xmlRoot("Configuration").Item(sStrippedProgName).Item("appSettings").AppendChild(xmlNode)
            End If

            ' The attribute is created empty first so the value can be set the same way for
            ' new and existing keys.
            If xmlNode.Attributes.GetNamedItem(sKeyWord.ToUpper) Is Nothing Then
                xmlNode.Attributes.Append(xmlConfig.CreateAttribute(sKeyWord.ToUpper))
            End If

            xmlNode.Attributes.GetNamedItem(sKeyWord.ToUpper).Value = sIniText


            bFileModified = True


        Catch ex As Exception
            MsgBox("Unable to write " & sKeyWord & " to " & sSection & vbCrLf & ex.Message, , sProgName)
        End Try

        ' The file is written only when every step above succeeded, so a failed update leaves
        ' the file on disk unchanged.
        If bFileModified Then xmlConfig.Save(sPath & CONFIG_NAME)

        Return 0
    End Function

End Class
