' Stand-in for Microsoft's COM XML parser MSXML 3 (ProgId MSXML2.DOMDocument.3.0), which is not
' to be had here. Only the types and members the program calls; the work is done by System.Xml.
Imports System.Collections.Generic
Imports Microsoft.VisualBasic
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Xml

Namespace MSXML2

    Public Interface IXMLDOMNode
        ReadOnly Property nodeName() As String
        Property text() As String
        ReadOnly Property childNodes() As IXMLDOMNodeList
        Function hasChildNodes() As Boolean
        Function appendChild(ByVal newChild As IXMLDOMNode) As IXMLDOMNode
        Function insertBefore(ByVal newChild As IXMLDOMNode, ByVal refChild As Object) As IXMLDOMNode
        Function removeChild(ByVal childNode As IXMLDOMNode) As IXMLDOMNode
        Function replaceChild(ByVal newChild As IXMLDOMNode, ByVal oldChild As IXMLDOMNode) As IXMLDOMNode
    End Interface

    Public Interface IXMLDOMElement
        Inherits IXMLDOMNode
        Function getAttribute(ByVal name As String) As Object
        Sub setAttribute(ByVal name As String, ByVal value As Object)
    End Interface

    Public Interface IXMLDOMAttribute
        Inherits IXMLDOMNode
    End Interface

    Public Interface IXMLDOMNodeList
        Function item(ByVal index As Integer) As IXMLDOMNode
        ReadOnly Property length() As Integer
        Function nextNode() As IXMLDOMNode
    End Interface

    ''' <summary>A node of the document: wraps the System.Xml node.</summary>
    Public Class DOMNode
        Implements IXMLDOMElement, IXMLDOMAttribute

        Friend ReadOnly Node As XmlNode

        Friend Sub New(ByVal node As XmlNode)
            Me.Node = node
        End Sub

        Friend Shared Function Wrap(ByVal node As XmlNode) As DOMNode
            If node Is Nothing Then Return Nothing
            Return New DOMNode(node)
        End Function

        Private Shared Function Unwrap(ByVal node As Object) As XmlNode
            If node Is Nothing Then Return Nothing
            Return DirectCast(node, DOMNode).Node
        End Function

        Public ReadOnly Property nodeName() As String Implements IXMLDOMNode.nodeName
            Get
                Return Node.Name
            End Get
        End Property

        Public Property text() As String Implements IXMLDOMNode.text
            Get
                ' As MSXML without preserveWhiteSpace: leading and trailing white space is dropped.
                Return Node.InnerText.Trim(" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf)
            End Get
            Set(ByVal value As String)
                Node.InnerText = value
            End Set
        End Property

        Public ReadOnly Property childNodes() As IXMLDOMNodeList Implements IXMLDOMNode.childNodes
            Get
                ' Each read of childNodes copies the child nodes as they are at that moment. Nodes
                ' appended or removed later do not show up in a list already taken. In MSXML,
                ' childNodes is a live collection that follows such changes.
                Return New DOMNodeList(Node.ChildNodes)
            End Get
        End Property

        Public Function hasChildNodes() As Boolean Implements IXMLDOMNode.hasChildNodes
            Return Node.HasChildNodes
        End Function

        Public Function appendChild(ByVal newChild As IXMLDOMNode) As IXMLDOMNode Implements IXMLDOMNode.appendChild
            Return Wrap(Node.AppendChild(Unwrap(newChild)))
        End Function

        Public Function insertBefore(ByVal newChild As IXMLDOMNode, ByVal refChild As Object) As IXMLDOMNode Implements IXMLDOMNode.insertBefore
            Return Wrap(Node.InsertBefore(Unwrap(newChild), Unwrap(refChild)))
        End Function

        Public Function removeChild(ByVal childNode As IXMLDOMNode) As IXMLDOMNode Implements IXMLDOMNode.removeChild
            Return Wrap(Node.RemoveChild(Unwrap(childNode)))
        End Function

        Public Function replaceChild(ByVal newChild As IXMLDOMNode, ByVal oldChild As IXMLDOMNode) As IXMLDOMNode Implements IXMLDOMNode.replaceChild
            Dim newNode As XmlNode = Unwrap(newChild)
            Dim oldNode As XmlNode = Unwrap(oldChild)
            If newNode Is oldNode Then Return oldChild
            Return Wrap(Node.ReplaceChild(newNode, oldNode))
        End Function

        Public Function getAttribute(ByVal name As String) As Object Implements IXMLDOMElement.getAttribute
            Dim element As XmlElement = TryCast(Node, XmlElement)
            If element Is Nothing OrElse Not element.HasAttribute(name) Then Return Nothing
            Return element.GetAttribute(name)
        End Function

        Public Sub setAttribute(ByVal name As String, ByVal value As Object) Implements IXMLDOMElement.setAttribute
            DirectCast(Node, XmlElement).SetAttribute(name, CStr(value))
        End Sub
    End Class

    ''' <summary>A list of nodes with its own cursor for nextNode.</summary>
    Public Class DOMNodeList
        Implements IXMLDOMNodeList

        Private ReadOnly nodes As IList(Of XmlNode)
        Private cursor As Integer

        Friend Sub New(ByVal list As XmlNodeList)
            nodes = New List(Of XmlNode)
            For Each n As XmlNode In list
                nodes.Add(n)
            Next
        End Sub

        Public Function item(ByVal index As Integer) As IXMLDOMNode Implements IXMLDOMNodeList.item
            If index < 0 OrElse index >= nodes.Count Then Return Nothing
            Return DOMNode.Wrap(nodes(index))
        End Function

        Public ReadOnly Property length() As Integer Implements IXMLDOMNodeList.length
            Get
                Return nodes.Count
            End Get
        End Property

        Public Function nextNode() As IXMLDOMNode Implements IXMLDOMNodeList.nextNode
            cursor += 1
            Return item(cursor - 1)
        End Function
    End Class

    ''' <summary>The XML document, as CreateObject("MSXML2.DOMDocument.3.0") gives it.</summary>
    <ComVisible(True), ProgId("MSXML2.DOMDocument.3.0")> _
    Public Class DOMDocument
        Inherits DOMNode

        Public Sub New()
            MyBase.New(New XmlDocument())
        End Sub

        Private ReadOnly Property Doc() As XmlDocument
            Get
                Return DirectCast(Node, XmlDocument)
            End Get
        End Property

        Private resolve As Boolean = True

        Public Property resolveExternals() As Boolean
            Get
                Return resolve
            End Get
            Set(ByVal value As Boolean)
                resolve = value
                If value Then Doc.XmlResolver = New XmlUrlResolver() Else Doc.XmlResolver = Nothing
            End Set
        End Property

        ''' <summary>Loads a file; False when it is missing or not well-formed.</summary>
        Public Function load(ByVal path As Object) As Boolean
            Try
                ' Only a local file path is opened here. MSXML's load also accepts a URL.
                Using stream As New FileStream(CStr(path), FileMode.Open, FileAccess.Read)
                    Doc.Load(stream)
                End Using
                Return True
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is XmlException OrElse TypeOf ex Is UnauthorizedAccessException
                Doc.RemoveAll()
                Return False
            End Try
        End Function

        Public Function loadXML(ByVal xml As String) As Boolean
            Try
                Doc.LoadXml(xml)
                Return True
            Catch ex As XmlException
                Doc.RemoveAll()
                Return False
            End Try
        End Function

        Public Sub save(ByVal path As Object)
            ' Written as it stands, without indenting, as MSXML does.
            Using stream As New FileStream(CStr(path), FileMode.Create, FileAccess.Write)
                Using writer = XmlWriter.Create(stream, New XmlWriterSettings With {.Encoding = New System.Text.UTF8Encoding(False)})
                    Doc.Save(writer)
                End Using
            End Using
        End Sub

        Public ReadOnly Property documentElement() As IXMLDOMElement
            Get
                Return Wrap(Doc.DocumentElement)
            End Get
        End Property

        Public Function createElement(ByVal tagName As String) As IXMLDOMElement
            Return Wrap(Doc.CreateElement(tagName))
        End Function

        Public Function selectNodes(ByVal queryString As String) As IXMLDOMNodeList
            Return New DOMNodeList(Doc.SelectNodes(queryString))
        End Function
    End Class

    ''' <summary>The same document under its COM class name.</summary>
    Public Class DOMDocumentClass
        Inherits DOMDocument
    End Class

End Namespace
