' Part of the browser engine stand-in (mono-webkit, for Mono's WebBrowser control): the loaded page,
' which is at once the document, its root element (OuterHTML: the page as fetched, which the
' control gives as DocumentText) and its body (InnerText: that text without tags).
Friend Class Page
    Implements IDocument, IElement

    Private address As String ' Nothing until a page is shown
    Private html As String = ""

    Sub Show(url As String, text As String)
        address = url
        html = text
    End Sub

    Public ReadOnly Property Url As String Implements IDocument.Url
        Get
            Return address
        End Get
    End Property

    Public Property OuterHTML As String Implements IElement.OuterHTML
        Get
            Return html
        End Get
        Set(value As String)
            html = value
        End Set
    End Property

    Public Property InnerText As String Implements IElement.InnerText
        Get
            ' The regular expression removes whatever lies between angle brackets without regard
            ' to elements, so the text inside script and style blocks stays in InnerText, where a
            ' DOM's innerText leaves it out.
            Return Net.WebUtility.HtmlDecode(Text.RegularExpressions.Regex.Replace(html, "<[^>]*>", ""))
        End Get
        Set(value As String)
        End Set
    End Property

    ''' <summary>
    ''' Body and DocumentElement both give this one object, while in the DOM the body is a child of
    ''' the root element, so OuterHTML read through Body is the whole fetched page and not just the
    ''' body's markup.
    ''' </summary>
    Public ReadOnly Property DocumentElement As IElement Implements IDocument.DocumentElement, IDocument.Body
        Get
            Return Me
        End Get
    End Property

    Private Function Hash() As Integer Implements INode.GetHashCode, IDocument.GetHashCode, IElement.GetHashCode
        Return MyBase.GetHashCode()
    End Function

    Private Function SameAs(obj As Object) As Boolean Implements INode.Equals
        Return MyBase.Equals(obj)
    End Function

    ' Every other member does nothing.
    Private Event NodeEvent As NodeEventHandler Implements INode.Click, INode.DoubleClick, INode.KeyDown,
        INode.KeyPress, INode.KeyUp, INode.MouseDown, INode.MouseEnter, INode.MouseLeave, INode.MouseMove,
        INode.MouseOver, INode.MouseUp, INode.OnFocus, INode.OnBlur
    Private Event LoadStopped As EventHandler Implements IDocument.LoadStopped

    Private Property NoText As String Implements IDocument.ActiveLinkColor, IDocument.Background,
        IDocument.BackColor, IDocument.Charset, IDocument.Cookie, IDocument.ForeColor, IDocument.LinkColor,
        IDocument.Title, IDocument.VisitedLinkColor, IDocument.Domain, INode.LocalName, INode.Value,
        IElement.InnerHTML, IElement.OuterText, IElement.Style, IElement.TagName
        Get
            Return ""
        End Get
        Set(value As String)
        End Set
    End Property

    Private Property NoNumber As Integer Implements IElement.ClientWidth, IElement.ClientHeight,
        IElement.ScrollHeight, IElement.ScrollWidth, IElement.ScrollLeft, IElement.ScrollTop,
        IElement.OffsetHeight, IElement.OffsetWidth, IElement.OffsetLeft, IElement.OffsetTop, IElement.TabIndex
        Get
            Return 0
        End Get
        Set(value As Integer)
        End Set
    End Property

    Private Property NoFlag As Boolean Implements IElement.Disabled
        Get
            Return False
        End Get
        Set(value As Boolean)
        End Set
    End Property

    Private ReadOnly Property NoElement As IElement Implements IDocument.Active, IElement.OffsetParent
    Private ReadOnly Property NoElements As IElementCollection Implements IDocument.Anchors, IDocument.Applets,
        IDocument.Forms, IDocument.Images, IDocument.Links, IElement.All, IElement.Children
    Private ReadOnly Property NoNode As INode Implements INode.FirstChild, INode.LastChild, INode.Next,
        INode.Parent, INode.Previous
    Private ReadOnly Property NoAttributes As IAttributeCollection Implements INode.Attributes
    Private ReadOnly Property NoNodes As INodeList Implements INode.ChildNodes
    Private ReadOnly Property NoOwner As IDocument Implements INode.Owner
    Private ReadOnly Property NoType As NodeType Implements INode.Type
    Private ReadOnly Property NoObject As IntPtr Implements INode.AccessibleObject
    Private ReadOnly Property NoDocType As IDocumentType Implements IDocument.DocType
    Private ReadOnly Property NoImplementation As IDOMImplementation Implements IDocument.Implementation
    Private ReadOnly Property NoStylesheets As IStylesheetList Implements IDocument.Stylesheets
    Private ReadOnly Property NoWindow As IWindow Implements IDocument.Window
    Private ReadOnly Property NoStream As IO.Stream Implements IElement.ContentStream

    Private Function NoChild(newChild As INode, oldChild As INode) As INode Implements INode.InsertBefore, INode.ReplaceChild
        Return Nothing
    End Function

    Private Function NoChild(child As INode) As INode Implements INode.RemoveChild, INode.AppendChild
        Return Nothing
    End Function

    Private Function NoChild(child As IElement) As IElement Implements IElement.AppendChild
        Return Nothing
    End Function

    Private Function NoElementAt(x As Integer, y As Integer) As IElement Implements IDocument.GetElement
        Return Nothing
    End Function

    Private Function NoElementNamed(name As String) As IElement Implements IDocument.CreateElement, IDocument.GetElementById
        Return Nothing
    End Function

    Private Function NoElementsNamed(name As String) As IElementCollection Implements IDocument.GetElementsByTagName,
        IElement.GetElementsByTagName
        Return Nothing
    End Function

    Private Function NoAttribute(name As String) As IAttribute Implements IDocument.CreateAttribute
        Return Nothing
    End Function

    Private Function NoString(text As String) As String Implements IDocument.InvokeScript, IElement.GetAttribute
        Return ""
    End Function

    Private Function NoAnswer(name As String) As Boolean Implements IElement.HasAttribute
        Return False
    End Function

    Private Sub NothingText(text As String) Implements IDocument.Write, INode.FireEvent
    End Sub

    Private Sub NothingText(name As String, value As String) Implements IElement.SetAttribute
    End Sub

    Private Sub Nothing0() Implements IElement.Blur, IElement.Focus
    End Sub

    Private Sub NothingScroll(alignWithTop As Boolean) Implements IElement.ScrollIntoView
    End Sub

    Private Sub NothingHandler(eventName As String, handler As EventHandler) Implements INode.AttachEventHandler,
        INode.DetachEventHandler
    End Sub

    Private Sub NothingHandler(eventName As String, handler As [Delegate]) Implements INode.AttachEventHandler,
        INode.DetachEventHandler
    End Sub
End Class
