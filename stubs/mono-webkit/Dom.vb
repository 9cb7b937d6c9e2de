' Stand-in for a browser engine: a plain substitute for Mono's WebBrowser engine, not a real renderer.
' The DOM behind Mono.WebBrowser.DOM's interfaces, over an HtmlAgilityPack tree. Members no caller needs
' keep the plainest value that Mono's wrappers and a PropertyGrid read without failing.

''' <summary>INode for the document, its elements and attributes; N is the wrapped node (Nothing for an attribute).</summary>
Public MustInherit Class NodeBase
    Implements INode
    Friend N As HtmlNode, D As Doc

    Public Event Click As NodeEventHandler Implements INode.Click
    ''' <summary>
    ''' None of these events is ever raised, so key, mouse-move, focus and double-click handlers on
    ''' a node never run in this stub, unlike a browser DOM, which raises them on user input.
    ''' </summary>
    Public Event Unused As NodeEventHandler Implements INode.DoubleClick, INode.KeyDown, INode.KeyPress, INode.KeyUp,
        INode.MouseDown, INode.MouseEnter, INode.MouseLeave, INode.MouseMove, INode.MouseOver, INode.MouseUp, INode.OnFocus, INode.OnBlur
    Public Overridable Property Value As String Implements INode.Value
    Public ReadOnly Property AccessibleObject As IntPtr Implements INode.AccessibleObject

    Friend Sub FireClick()
        RaiseEvent Click(Me, New NodeEventArgs(Me))
    End Sub

    ''' <summary>An element wrapper, or Nothing for anything that is not an element (Mono casts to IElement).</summary>
    Friend Shared Function Wrap(n As HtmlNode, d As Doc) As Elem
        Return If(n IsNot Nothing AndAlso n.NodeType = HtmlNodeType.Element, New Elem(n, d), Nothing)
    End Function

    Friend Function Kids() As IEnumerable(Of Elem)
        ' Only element children are kept, so ChildNodes, FirstChild and LastChild skip text and
        ' comment nodes here, unlike the W3C DOM, whose childNodes includes them.
        Return From c In N.ChildNodes Where c.NodeType = HtmlNodeType.Element Select New Elem(c, D)
    End Function

    Friend Function ByTag(tag As String) As NodeList
        Return New NodeList(From c In N.Descendants() Where c.NodeType = HtmlNodeType.Element AndAlso
                            (tag = "*" OrElse String.Equals(c.Name, tag, StringComparison.OrdinalIgnoreCase)) Select New Elem(c, D))
    End Function

    Private Function Sibling(forward As Boolean) As INode
        Dim s = N
        Do
            s = If(forward, s.NextSibling, s.PreviousSibling)
        Loop Until s Is Nothing OrElse s.NodeType = HtmlNodeType.Element
        Return Wrap(s, D)
    End Function

    Private Shared Function Inner(n As INode) As HtmlNode
        Return DirectCast(n, NodeBase).N
    End Function

    Public ReadOnly Property Attributes As IAttributeCollection Implements INode.Attributes
        Get
            Return New NodeList(From a In N.Attributes Select New Attr(a, D))
        End Get
    End Property

    Public ReadOnly Property ChildNodes As INodeList Implements INode.ChildNodes
        Get
            Return New NodeList(Kids())
        End Get
    End Property

    Public ReadOnly Property FirstChild As INode Implements INode.FirstChild
        Get
            Return Kids().FirstOrDefault()
        End Get
    End Property

    Public ReadOnly Property LastChild As INode Implements INode.LastChild
        Get
            Return Kids().LastOrDefault()
        End Get
    End Property

    Public ReadOnly Property LocalName As String Implements INode.LocalName
        Get
            Return N.Name
        End Get
    End Property

    Public ReadOnly Property [Next] As INode Implements INode.Next
        Get
            Return Sibling(True)
        End Get
    End Property

    Public ReadOnly Property Previous As INode Implements INode.Previous
        Get
            Return Sibling(False)
        End Get
    End Property

    Public ReadOnly Property Owner As IDocument Implements INode.Owner
        Get
            Return D
        End Get
    End Property

    Public ReadOnly Property Parent As INode Implements INode.Parent
        Get
            Return Wrap(N.ParentNode, D)
        End Get
    End Property

    Public ReadOnly Property Type As NodeType Implements INode.Type
        Get
            Return If(N Is Nothing, NodeType.Attribute, If(N.NodeType = HtmlNodeType.Document, NodeType.Document, NodeType.Element))
        End Get
    End Property

    Public Function InsertBefore(newChild As INode, refChild As INode) As INode Implements INode.InsertBefore
        N.InsertBefore(Inner(newChild), Inner(refChild))
        Return newChild
    End Function

    Public Function ReplaceChild(newChild As INode, oldChild As INode) As INode Implements INode.ReplaceChild
        N.ReplaceChild(Inner(newChild), Inner(oldChild))
        Return oldChild
    End Function

    Public Function RemoveChild(child As INode) As INode Implements INode.RemoveChild
        N.RemoveChild(Inner(child))
        Return child
    End Function

    Public Function AppendChild(child As INode) As INode Implements INode.AppendChild
        N.AppendChild(Inner(child))
        Return child
    End Function

    ''' <summary>
    ''' An empty body: the named event is not dispatched to any listener, unlike a browser DOM,
    ''' where firing an event runs its handlers.
    ''' </summary>
    Public Sub FireEvent(eventName As String) Implements INode.FireEvent
    End Sub

    ''' <summary>
    ''' Attaching or detaching ignores the handler, so it is never called, unlike a browser DOM,
    ''' which calls attached handlers when their event fires.
    ''' </summary>
    Public Sub NoHandler(eventName As String, handler As EventHandler) Implements INode.AttachEventHandler, INode.DetachEventHandler
    End Sub

    Public Sub NoHandler(eventName As String, handler As [Delegate]) Implements INode.AttachEventHandler, INode.DetachEventHandler
    End Sub

    ''' <summary>Two wrappers of the same node are equal (wrappers are made afresh on each access).</summary>
    Public Overrides Function Equals(obj As Object) As Boolean Implements INode.Equals
        Return obj Is Me OrElse (N IsNot Nothing AndAlso TypeOf obj Is NodeBase AndAlso DirectCast(obj, NodeBase).N Is N)
    End Function

    Public Overrides Function GetHashCode() As Integer Implements INode.GetHashCode
        Return If(N Is Nothing, 0, N.GetHashCode())
    End Function
End Class

''' <summary>The document: one per engine, reparsed on each load, so handlers on its Click survive reloads.</summary>
Public Class Doc
    Inherits NodeBase
    Implements IDocument
    Friend ReadOnly Engine As EngineCore
    Private Shared ReadOnly HeadTags As String() = {"title", "meta", "link", "style", "base"}

    Public Event LoadStopped As EventHandler Implements IDocument.LoadStopped
    Public Property ActiveLinkColor As String = "Red" Implements IDocument.ActiveLinkColor
    Public Property BackColor As String = "White" Implements IDocument.BackColor
    Public Property ForeColor As String = "Black" Implements IDocument.ForeColor
    Public Property LinkColor As String = "Blue" Implements IDocument.LinkColor
    Public Property VisitedLinkColor As String = "Purple" Implements IDocument.VisitedLinkColor
    Public Property Background As String = "" Implements IDocument.Background
    Public Property Charset As String = "UTF-8" Implements IDocument.Charset
    Public Property Cookie As String = "" Implements IDocument.Cookie
    ''' <summary>
    ''' The domain stays empty and the address about:blank whatever was loaded, unlike a real
    ''' document, which reports the page it came from.
    ''' </summary>
    Public ReadOnly Property Domain As String = "" Implements IDocument.Domain
    Public ReadOnly Property Url As String = "about:blank" Implements IDocument.Url
    Public ReadOnly Property Active As IElement Implements IDocument.Active
    Public ReadOnly Property DocType As IDocumentType Implements IDocument.DocType
    Public ReadOnly Property Implementation As IDOMImplementation Implements IDocument.Implementation
    Public ReadOnly Property Stylesheets As IStylesheetList Implements IDocument.Stylesheets

    Sub New(engine As EngineCore)
        Me.Engine = engine
        D = Me
        Parse("")
    End Sub

    ''' <summary>Parses html and gives it the html/head/body structure a browser would.</summary>
    Friend Sub Parse(html As String)
        Dim h As New HtmlAgilityPack.HtmlDocument()
        h.LoadHtml(If(html, ""))
        N = h.DocumentNode
        Dim root = N.Element("html")
        If root Is Nothing Then
            root = h.CreateElement("html")
            For Each c In N.ChildNodes.ToList()
                If c.NodeType <> HtmlNodeType.Comment Then
                    c.Remove()
                    root.AppendChild(c)
                End If
            Next
            N.AppendChild(root)
        End If
        Dim head = If(root.Element("head"), root.PrependChild(h.CreateElement("head")))
        If root.Element("body") Is Nothing Then
            Dim body = h.CreateElement("body")
            For Each c In root.ChildNodes.ToList()
                If c IsNot head Then
                    c.Remove()
                    If HeadTags.Contains(c.Name) Then head.AppendChild(c) Else body.AppendChild(c)
                End If
            Next
            root.AppendChild(body)
        End If
    End Sub

    Public ReadOnly Property DocumentElement As IElement Implements IDocument.DocumentElement
        Get
            Return Wrap(N.Element("html"), Me)
        End Get
    End Property

    Public ReadOnly Property Body As IElement Implements IDocument.Body
        Get
            Return Wrap(N.Element("html").Element("body"), Me)
        End Get
    End Property

    Public Property Title As String Implements IDocument.Title
        Get
            Dim t = N.Descendants("title").FirstOrDefault()
            Return If(t Is Nothing, "", HtmlEntity.DeEntitize(t.InnerText).Trim())
        End Get
        Set(value As String)
            Dim t = N.Descendants("title").FirstOrDefault()
            If t Is Nothing Then t = N.Element("html").Element("head").AppendChild(N.OwnerDocument.CreateElement("title"))
            t.InnerHtml = HtmlAgilityPack.HtmlDocument.HtmlEncode(value)
        End Set
    End Property

    Public ReadOnly Property Window As IWindow Implements IDocument.Window
        Get
            Return Engine
        End Get
    End Property

    Public ReadOnly Property Anchors As IElementCollection Implements IDocument.Anchors, IDocument.Links
        Get
            Return ByTag("a")
        End Get
    End Property

    Public ReadOnly Property Applets As IElementCollection Implements IDocument.Applets
        Get
            Return ByTag("applet")
        End Get
    End Property

    Public ReadOnly Property Forms As IElementCollection Implements IDocument.Forms
        Get
            Return ByTag("form")
        End Get
    End Property

    Public ReadOnly Property Images As IElementCollection Implements IDocument.Images
        Get
            Return ByTag("img")
        End Get
    End Property

    Public Function CreateAttribute(name As String) As IAttribute Implements IDocument.CreateAttribute
        Return New Attr(N.OwnerDocument.CreateAttribute(name), Me)
    End Function

    Public Function CreateElement(tagName As String) As IElement Implements IDocument.CreateElement
        Return New Elem(N.OwnerDocument.CreateElement(tagName), Me)
    End Function

    ''' <summary>Walks the live tree, so ids set after parsing are found too.</summary>
    Public Function GetElementById(id As String) As IElement Implements IDocument.GetElementById
        Return (From e In ByTag("*").Cast(Of Elem)() Where String.Equals(e.GetAttribute("id"), id)).FirstOrDefault()
    End Function

    Public Function GetElement(x As Integer, y As Integer) As IElement Implements IDocument.GetElement
        Return Engine.ElementAt(x, y)
    End Function

    Public Function GetElementsByTagName(tagName As String) As IElementCollection Implements IDocument.GetElementsByTagName
        Return ByTag(tagName)
    End Function

    Public Sub Write(text As String) Implements IDocument.Write
        Engine.Render(text)
    End Sub

    ''' <summary>
    ''' No script runs: every call returns an empty string, whereas a browser engine runs the script
    ''' and gives back its result.
    ''' </summary>
    Public Function InvokeScript(script As String) As String Implements IDocument.InvokeScript
        Return ""
    End Function

    Private Function DocHash() As Integer Implements IDocument.GetHashCode
        Return GetHashCode()
    End Function
End Class

''' <summary>An element; wrappers are cheap and made on each access, equal when they wrap the same node.</summary>
Public Class Elem
    Inherits NodeBase
    Implements IElement

    ''' <summary>
    ''' Every size and offset reads 0, as nothing is laid out, unlike a browser, where these give
    ''' the element's rendered pixel measures.
    ''' </summary>
    Public ReadOnly Property Zero As Integer Implements IElement.ClientWidth, IElement.ClientHeight, IElement.ScrollHeight,
        IElement.ScrollWidth, IElement.OffsetHeight, IElement.OffsetWidth, IElement.OffsetLeft, IElement.OffsetTop
    ''' <summary>
    ''' Scroll positions are only kept: setting them scrolls nothing, unlike a browser, where
    ''' setting ScrollTop or ScrollLeft scrolls the element.
    ''' </summary>
    Public Property ScrollLeft As Integer Implements IElement.ScrollLeft
    Public Property ScrollTop As Integer Implements IElement.ScrollTop
    Public Property TabIndex As Integer Implements IElement.TabIndex
    Public Property Disabled As Boolean Implements IElement.Disabled

    Sub New(n As HtmlNode, d As Doc)
        Me.N = n
        Me.D = d
    End Sub

    Public ReadOnly Property All As IElementCollection Implements IElement.All
        Get
            Return ByTag("*")
        End Get
    End Property

    Public ReadOnly Property Children As IElementCollection Implements IElement.Children
        Get
            Return New NodeList(Kids())
        End Get
    End Property

    Public ReadOnly Property OffsetParent As IElement Implements IElement.OffsetParent
        Get
            ' The direct parent is given, whereas in a browser offsetParent is the nearest
            ' positioned ancestor (or the body), which need not be the parent.
            Return Wrap(N.ParentNode, D)
        End Get
    End Property

    ''' <summary>
    ''' OuterText shares this property, so setting it replaces only the element's contents, whereas
    ''' in a browser setting outerText replaces the element itself.
    ''' </summary>
    Public Property InnerText As String Implements IElement.InnerText, IElement.OuterText
        Get
            Return HtmlEntity.DeEntitize(N.InnerText)
        End Get
        Set(value As String)
            N.InnerHtml = HtmlAgilityPack.HtmlDocument.HtmlEncode(value)
        End Set
    End Property

    Public Property InnerHTML As String Implements IElement.InnerHTML
        Get
            Return N.InnerHtml
        End Get
        Set(value As String)
            N.InnerHtml = value
        End Set
    End Property

    ''' <summary>Set on the document element (WebBrowser.DocumentText) it reparses the page and announces the load.</summary>
    Public Property OuterHTML As String Implements IElement.OuterHTML
        Get
            Return N.OuterHtml
        End Get
        Set(value As String)
            If N.ParentNode Is D.N Then
                D.Write(value)
            ElseIf N.ParentNode IsNot Nothing Then
                N.ParentNode.ReplaceChild(HtmlNode.CreateNode(value), N)
            End If
        End Set
    End Property

    Public Property Style As String Implements IElement.Style
        Get
            Return GetAttribute("style")
        End Get
        Set(value As String)
            SetAttribute("style", value)
        End Set
    End Property

    Public ReadOnly Property TagName As String Implements IElement.TagName
        Get
            Return N.Name.ToUpperInvariant()
        End Get
    End Property

    Public ReadOnly Property ContentStream As Stream Implements IElement.ContentStream
        Get
            Return New MemoryStream(Text.Encoding.UTF8.GetBytes(N.OuterHtml))
        End Get
    End Property

    Private Function AppendElement(child As IElement) As IElement Implements IElement.AppendChild
        Return AppendChild(child)
    End Function

    ''' <summary>
    ''' Blur and Focus do nothing here, so focus never moves, unlike a browser DOM, where they move
    ''' the keyboard focus.
    ''' </summary>
    Public Sub Blur() Implements IElement.Blur, IElement.Focus
    End Sub

    Public Function HasAttribute(name As String) As Boolean Implements IElement.HasAttribute
        Return GetAttribute(name) IsNot Nothing
    End Function

    ''' <summary>Case-insensitive; Nothing when absent.</summary>
    Public Function GetAttribute(name As String) As String Implements IElement.GetAttribute
        Dim a = N.Attributes(name.ToLowerInvariant())
        Return If(a Is Nothing, Nothing, HtmlEntity.DeEntitize(a.Value))
    End Function

    Public Sub SetAttribute(name As String, value As String) Implements IElement.SetAttribute
        N.SetAttributeValue(name.ToLowerInvariant(), value)
    End Sub

    Public Function GetElementsByTagName(tagName As String) As IElementCollection Implements IElement.GetElementsByTagName
        Return ByTag(tagName)
    End Function

    Public Sub ScrollIntoView(alignWithTop As Boolean) Implements IElement.ScrollIntoView
        D.Engine.Reveal(N)
    End Sub

    Private Function ElemHash() As Integer Implements IElement.GetHashCode
        Return GetHashCode()
    End Function
End Class

''' <summary>An attribute, as Mono's HtmlDocument.RightToLeft reads it from Attributes("dir").</summary>
Public Class Attr
    Inherits NodeBase
    Implements IAttribute
    Private ReadOnly A As HtmlAttribute

    Sub New(a As HtmlAttribute, d As Doc)
        Me.A = a
        Me.D = d
    End Sub

    Public ReadOnly Property Name As String Implements IAttribute.Name
        Get
            Return A.Name
        End Get
    End Property

    Public Overrides Property Value As String
        Get
            Return HtmlEntity.DeEntitize(A.Value)
        End Get
        Set(value As String)
            A.Value = value
        End Set
    End Property

    Private Function AttrHash() As Integer Implements IAttribute.GetHashCode
        Return GetHashCode()
    End Function
End Class

''' <summary>One list for elements, child nodes and attributes alike (IList and the rest come from CollectionBase).</summary>
Public Class NodeList
    Inherits CollectionBase
    Implements IElementCollection, IAttributeCollection

    Sub New(items As IEnumerable)
        For Each i In items
            InnerList.Add(i)
        Next
    End Sub

    Public Property Node(index As Integer) As INode Implements INodeList.Item
        Get
            Return DirectCast(InnerList(index), INode)
        End Get
        Set(value As INode)
            InnerList(index) = value
        End Set
    End Property

    Public Property Element(index As Integer) As IElement Implements IElementCollection.Item
        Get
            Return DirectCast(InnerList(index), IElement)
        End Get
        Set(value As IElement)
            InnerList(index) = value
        End Set
    End Property

    Public ReadOnly Property Attribute(name As String) As IAttribute Implements IAttributeCollection.Item
        Get
            Return InnerList.OfType(Of Attr)().FirstOrDefault(Function(a) String.Equals(a.Name, name, StringComparison.OrdinalIgnoreCase))
        End Get
    End Property

    Public Function Exists(name As String) As Boolean Implements IAttributeCollection.Exists
        Return Attribute(name) IsNot Nothing
    End Function

    Public Overrides Function GetHashCode() As Integer Implements INodeList.GetHashCode, IElementCollection.GetHashCode, IAttributeCollection.GetHashCode
        Return MyBase.GetHashCode()
    End Function
End Class
