' Reads and writes small XML configuration files under APPLICATION_DIR. getxmlvalue chooses a
' document by full path and a value by key name, then uses a namespaced XPath query to return the
' text of the first matching node. wrtdoc overwrites the layers file with a Consumers element that
' puts its child elements in the default namespace getxmlvalue queries. XML and IO errors are
' shown in a message box rather than thrown, and every failure path ends in an empty string.
Imports System
Imports System.IO
Imports System.IO.File
Imports System.Xml
Imports System.Xml.XPath
Imports System.Text
Module Mdl_Subs_Functions

    ''' <summary>
    ''' _doc must equal APPLICATION_DIR concatenated with a file name exactly, because Select Case
    ''' compares whole strings. Any other path or key skips every branch and returns an empty
    ''' string.
    ''' </summary>
    Public Function getxmlvalue(ByVal _ndestr As String, ByVal _doc As String) As String
        Try

            Select Case _doc
                Case APPLICATION_DIR & COMPANY_NAME_FILE
                    Select Case _ndestr
                        Case "Airptcode"
                            If File.Exists(APPLICATION_DIR & COMPANY_NAME_FILE) Then

                                Dim document As XPathDocument = New XPathDocument(APPLICATION_DIR & COMPANY_NAME_FILE)
                                Dim navigator As XPathNavigator = document.CreateNavigator()

                                ' The files declare a default namespace, so the XPath has to bind
                                ' a prefix to it. Unprefixed names would match nothing.
                                Dim nsmgr As System.Xml.XmlNamespaceManager = New System.Xml.XmlNamespaceManager(navigator.NameTable)
                                nsmgr.AddNamespace("ns", "http://www.vendor.example/2005/Clients")
                                Dim expression As System.Xml.XPath.XPathExpression
                                expression = navigator.Compile("//ns:PwrTools/ns:Cities/ns:City/ns:AirportCode")
                                ' SetContext must run before Select, or the ns prefix cannot be
                                ' resolved when the expression runs.
                                expression.SetContext(nsmgr)
                                Dim nodes As System.Xml.XPath.XPathNodeIterator = navigator.Select(expression)
                                nodes.MoveNext()
                                Return nodes.Current.Value.ToString
                            Else
                                MsgBox("Missing File pwrtools.xml", , "Missing File")
                            End If
                    End Select
                Case APPLICATION_DIR & LAYERS_FILE
                    Select Case _ndestr
                        Case "LayerName"
                            ' If the layers file is missing, the LayerName branch shows no message
                            ' and falls through to the final empty return.
                            If File.Exists(APPLICATION_DIR & LAYERS_FILE) Then

                                Dim document As XPathDocument = New XPathDocument(APPLICATION_DIR & LAYERS_FILE)
                                Dim navigator As XPathNavigator = document.CreateNavigator()

                                Dim nsmgr As System.Xml.XmlNamespaceManager = New System.Xml.XmlNamespaceManager(navigator.NameTable)
                                nsmgr.AddNamespace("ns", "http://www.vendor.example/2005/Maplayers")
                                Dim expression As System.Xml.XPath.XPathExpression
                                expression = navigator.Compile("//ns:OMS/ns:Layers/ns:Consumers/ns:LayerName")
                                expression.SetContext(nsmgr)
                                Dim nodes As System.Xml.XPath.XPathNodeIterator = navigator.Select(expression)
                                nodes.MoveNext()
                                Return nodes.Current.Value.ToString
                            End If
                        Case "address"
                            If File.Exists(APPLICATION_DIR & LAYERS_FILE) Then

                                Dim document As XPathDocument = New XPathDocument(APPLICATION_DIR & LAYERS_FILE)
                                Dim navigator As XPathNavigator = document.CreateNavigator()

                                Dim nsmgr As System.Xml.XmlNamespaceManager = New System.Xml.XmlNamespaceManager(navigator.NameTable)
                                nsmgr.AddNamespace("ns", "http://www.vendor.example/2005/Maplayers")
                                Dim expression As System.Xml.XPath.XPathExpression
                                expression = navigator.Compile("//ns:Logging/ns:Mail/ns:Address")
                                expression.SetContext(nsmgr)
                                Dim nodes As System.Xml.XPath.XPathNodeIterator = navigator.Select(expression)
                                ' Only this branch checks MoveNext, so an absent Address node
                                ' returns an empty string. Files written by wrtdoc contain no
                                ' Logging element and therefore take this path.
                                If Not nodes.MoveNext() Then Return ""
                                Return nodes.Current.Value.ToString
                            Else
                                MsgBox("Missing File pwrtools.xml", , "Missing File")
                            End If
                    End Select
            End Select

        Catch ex As XmlException
            MsgBox(ex.Message)
        Catch ex As IOException
            MsgBox(ex.Message)
        End Try
        Return ""
    End Function
    ''' <summary>
    ''' Each field value is lowercased before writing, and a Nothing argument throws on ToLower
    ''' outside the caught exception types.
    ''' </summary>
    Public Sub wrtdoc(ByVal _layername As String,
                      ByVal _locationfield As String,
                      ByVal _namefield As String,
                      ByVal _substfield As String,
                      ByVal _feederfield As String,
                      ByVal _linesectionfield As String,
                      ByVal _phasefield As String)
        Try
            ' The writer truncates any existing layers file, then writes UTF-8 output with
            ' two-space indentation.
            Dim writer As XmlTextWriter = New XmlTextWriter(APPLICATION_DIR & LAYERS_FILE, System.Text.Encoding.UTF8)
            writer.Formatting = Formatting.Indented
            writer.Indentation = 2
            ' True writes standalone="yes" in the XML declaration.
            writer.WriteStartDocument(True)
            writer.WriteComment("This is a layers file")
            writer.WriteStartElement("OMS")
            ' Writing xmlns with no prefix makes OMS and all its descendants belong to that
            ' namespace, which is what lets getxmlvalue's ns: paths match them.
            writer.WriteAttributeString("xmlns", Nothing, "http://www.vendor.example/2005/Maplayers")
            writer.WriteStartElement("Layers")
            writer.WriteStartElement("Consumers")
            writer.WriteElementString("LayerName", _layername.ToLower)
            writer.WriteElementString("LocationField", _locationfield.ToLower)
            writer.WriteElementString("SubstationField", _substfield.ToLower)
            writer.WriteElementString("Feederfield", _feederfield.ToLower)
            writer.WriteElementString("Linesectionfield", _linesectionfield.ToLower)
            writer.WriteElementString("Phasefield", _phasefield.ToLower)

            ' WriteEndDocument closes the Consumers, Layers and OMS elements that are still open,
            ' so they need no explicit WriteEndElement calls.
            writer.WriteEndDocument()
            writer.Close()
        Catch ex As XmlException
            MsgBox(ex.Message)
        Catch ex As IOException
            MsgBox(ex.Message)
        End Try

    End Sub

End Module
