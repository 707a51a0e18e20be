' Stand-in for the browser engine that Mono's WebBrowser control loads when
' MONO_BROWSER_ENGINE=webkit is set (Assembly "mono-webkit", class Mono.WebKit.WebBrowser). It is
' no renderer: it parses what the program writes with HtmlAgilityPack, answers the DOM calls that
' the program makes (GetElementById, GetAttribute, Click, Title, DocumentText), and draws the page
' plainly (text, tables, buttons, checkboxes) so that a person can read it and click it. Every
' other member of Mono's engine interfaces gives the simplest answer.
Imports System.Net
Imports System.Reflection
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Activation
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Proxies
Imports System.Runtime.Remoting.Services
Imports System.Text.RegularExpressions
Imports HtmlAgilityPack

Namespace Mono.WebKit

    ''' <summary>
    ''' What Mono's Manager creates. Visual Basic cannot declare two of IWebBrowser's events
    ''' (their delegates return a value), so creating this class gives a proxy instead, which hands
    ''' each call on to an Engine by name (see EngineProxy).
    ''' </summary>
    <EngineProxy>
    Public Class WebBrowser
        Inherits ContextBoundObject
    End Class

    <AttributeUsage(AttributeTargets.Class)>
    Public Class EngineProxyAttribute
        Inherits ProxyAttribute

        Public Overrides Function CreateInstance(serverType As Type) As MarshalByRefObject
            Return CType(New EngineProxy(serverType).GetTransparentProxy(), MarshalByRefObject)
        End Function
    End Class

    ''' <summary>
    ''' Stands for IWebBrowser and INavigation: a call goes to the Engine method of the same name
    ''' and parameters, events are kept here, and a member the Engine lacks answers its type's
    ''' default value.
    ''' </summary>
    Public Class EngineProxy
        Inherits RealProxy
        Implements IRemotingTypeInfo

        Private ReadOnly engine As Engine
        Private ReadOnly handlers As New Dictionary(Of String, [Delegate])

        Public Sub New(serverType As Type)
            MyBase.New(serverType)
            engine = New Engine(Me)
        End Sub

        Public Property TypeName As String Implements IRemotingTypeInfo.TypeName

        Public Function CanCastTo(fromType As Type, o As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
            Return fromType Is GetType(IWebBrowser) Or fromType Is GetType(INavigation)
        End Function

        Public Overrides Function Invoke(msg As IMessage) As IMessage
            If TypeOf msg Is IConstructionCallMessage Then Return EnterpriseServicesHelper.CreateConstructionReturnMessage(msg, GetTransparentProxy())
            Dim c = CType(msg, IMethodCallMessage)
            Dim name = c.MethodName
            Dim result As Object = Nothing
            Dim method = engine.GetType().GetMethod(name, CType(c.MethodSignature, Type()))
            Dim returns = CType(c.MethodBase, MethodInfo).ReturnType
            If name.StartsWith("add_") Then
                handlers(name.Substring(4)) = [Delegate].Combine(If(handlers.ContainsKey(name.Substring(4)), handlers(name.Substring(4)), Nothing), c.Args(0))
            ElseIf name.StartsWith("remove_") AndAlso handlers.ContainsKey(name.Substring(7)) Then
                handlers(name.Substring(7)) = [Delegate].Remove(handlers(name.Substring(7)), c.Args(0))
            ElseIf method IsNot Nothing Then
                result = method.Invoke(engine, c.Args)
            ElseIf returns.IsValueType And returns IsNot GetType(Void) Then
                result = Activator.CreateInstance(returns)
            End If
            Return New ReturnMessage(result, Nothing, 0, c.LogicalCallContext, c)
        End Function

        Friend Sub Raise(name As String, e As EventArgs)
            If handlers.ContainsKey(name) AndAlso handlers(name) IsNot Nothing Then handlers(name).DynamicInvoke(GetTransparentProxy(), e)
        End Sub
    End Class

    ''' <summary>What the engine does: one page at a time, loaded at once.</summary>
    Public Class Engine

        Private ReadOnly proxy As EngineProxy
        Private handle As IntPtr
        Private view As PageView
        Friend Page As Document

        Public Sub New(proxy As EngineProxy)
            Me.proxy = proxy
        End Sub

        Public Function Load(handle As IntPtr, width As Integer, height As Integer) As Boolean
            Me.handle = handle
            Page = New Document(Me)
            Dim host = Control.FromHandle(handle)
            If host IsNot Nothing Then
                view = New PageView(Me)
                host.Controls.Add(view)
            End If
            Return True
        End Function

        Public ReadOnly Property Initialized As Boolean
            Get
                Return True
            End Get
        End Property

        Public ReadOnly Property Document As IDocument
            Get
                Return Page
            End Get
        End Property

        Public ReadOnly Property Navigation As INavigation
            Get
                Return CType(proxy.GetTransparentProxy(), INavigation)
            End Get
        End Property

        ''' <summary>Every address opens an empty page; the load completes at once.</summary>
        Public Sub Go(url As String)
            Page = New Document(Me)
            proxy.Raise("LoadStarted", New LoadStartedEventArgs(url, ""))
            proxy.Raise("LoadCommited", New LoadCommitedEventArgs(url))
            Reload()
        End Sub

        Public Sub Go(url As String, flags As LoadFlags)
            Go(url)
        End Sub

        Public Sub Reload()
            proxy.Raise("LoadFinished", New LoadFinishedEventArgs("about:blank"))
            Repaint()
        End Sub

        Public Sub Reload([option] As ReloadOption)
            Reload()
        End Sub

        Public Sub Render(html As String)
            Go("about:blank")
            Page.Write(html)
        End Sub

        Public Sub Render(html As String, uri As String, contentType As String)
            Render(html)
        End Sub

        Public Sub Render(data As Byte())
            Render(System.Text.Encoding.UTF8.GetString(data))
        End Sub

        ''' <summary>Mono's control never raises DocumentTitleChanged itself.</summary>
        Friend Sub TitleChanged()
            Dim host = Control.FromHandle(handle)
            If host IsNot Nothing Then host.GetType().GetMethod("OnDocumentTitleChanged", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(host, {EventArgs.Empty})
        End Sub

        Friend Sub Repaint()
            If view IsNot Nothing Then view.Invalidate()
        End Sub
    End Class

    ''' <summary>What the page's document and its elements share: their parsed node and events.</summary>
    Public Class Node
        Implements INode

        Friend Html As HtmlNode
        Friend Page As Document

        Public Overrides Function Equals(obj As Object) As Boolean Implements INode.Equals
            Return ReferenceEquals(Me, obj)
        End Function

        Public Overrides Function GetHashCode() As Integer Implements INode.GetHashCode
            Return MyBase.GetHashCode()
        End Function

        Public Sub FireEvent(eventName As String) Implements INode.FireEvent
            ' Only event names ending in click do anything, and any other name is ignored, where
            ' an engine would dispatch that event to the node.
            If eventName.ToLower.EndsWith("click") Then DoClick()
        End Sub

        ''' <summary>
        ''' A click ticks or clears a checkbox (the select-all box's c_all() sets every row's box
        ''' alike), then raises Click.
        ''' </summary>
        Friend Sub DoClick()
            Dim box = TryCast(Me, Element)
            If box IsNot Nothing AndAlso box.GetAttribute("type").ToLower = "checkbox" Then
                box.SetAttribute("checked", box.GetAttribute("checked") = "False")
                If box.GetAttribute("onclick").Contains("c_all()") Then
                    For Each row In Page.Html.Descendants("input").Where(Function(n) n.Id.StartsWith("checkbox") And n IsNot Html)
                        Page.ElementOf(row).SetAttribute("checked", box.GetAttribute("checked"))
                    Next
                End If
            End If
            RaiseEvent Click(Me, New NodeEventArgs(Me))
            Page.Browser.Repaint()
        End Sub

        Public ReadOnly Property Owner As IDocument Implements INode.Owner
            Get
                Return Page
            End Get
        End Property

        Public ReadOnly Property LocalName As String Implements INode.LocalName
            Get
                Return Html.Name
            End Get
        End Property

        Public Property Value As String Implements INode.Value
        Public Event Click As NodeEventHandler Implements INode.Click
        ''' <summary>
        ''' These four tree edits return Nothing and leave the parsed page unchanged, where a DOM
        ''' inserts, replaces, removes or appends the node.
        ''' </summary>
        Public Function InsertBefore(newChild As INode, refChild As INode) As INode Implements INode.InsertBefore
            Return Nothing
        End Function
        Public Function ReplaceChild(newChild As INode, oldChild As INode) As INode Implements INode.ReplaceChild
            Return Nothing
        End Function
        Public Function RemoveChild(child As INode) As INode Implements INode.RemoveChild
            Return Nothing
        End Function
        Public Function AppendChild(child As INode) As INode Implements INode.AppendChild
            Return Nothing
        End Function
        ''' <summary>
        ''' The handlers passed to these four are dropped and never called, unlike an engine, which
        ''' would register them for the named event.
        ''' </summary>
        Public Sub AttachEventHandler(eventName As String, handler As EventHandler) Implements INode.AttachEventHandler : End Sub
        Public Sub DetachEventHandler(eventName As String, handler As EventHandler) Implements INode.DetachEventHandler : End Sub
        Public Sub AttachEventHandler(eventName As String, handler As [Delegate]) Implements INode.AttachEventHandler : End Sub
        Public Sub DetachEventHandler(eventName As String, handler As [Delegate]) Implements INode.DetachEventHandler : End Sub
        ''' <summary>
        ''' Attributes, ChildNodes, Parent and the other node properties here stay Nothing or
        ''' default. The tree is reached only through HtmlAgilityPack's nodes.
        ''' </summary>
        Public ReadOnly Property Attributes As IAttributeCollection Implements INode.Attributes
        Public ReadOnly Property ChildNodes As INodeList Implements INode.ChildNodes
        Public ReadOnly Property FirstChild As INode Implements INode.FirstChild
        Public ReadOnly Property LastChild As INode Implements INode.LastChild
        Public ReadOnly Property [Next] As INode Implements INode.Next
        Public ReadOnly Property Parent As INode Implements INode.Parent
        Public ReadOnly Property Previous As INode Implements INode.Previous
        Public ReadOnly Property Type As NodeType Implements INode.Type
        Public ReadOnly Property AccessibleObject As IntPtr Implements INode.AccessibleObject
        ''' <summary>
        ''' Of this node's events only Click is ever raised, by DoClick, so these stay silent.
        ''' </summary>
        Public Event DoubleClick As NodeEventHandler Implements INode.DoubleClick
        Public Event KeyDown As NodeEventHandler Implements INode.KeyDown
        Public Event KeyPress As NodeEventHandler Implements INode.KeyPress
        Public Event KeyUp As NodeEventHandler Implements INode.KeyUp
        Public Event MouseDown As NodeEventHandler Implements INode.MouseDown
        Public Event MouseEnter As NodeEventHandler Implements INode.MouseEnter
        Public Event MouseLeave As NodeEventHandler Implements INode.MouseLeave
        Public Event MouseMove As NodeEventHandler Implements INode.MouseMove
        Public Event MouseOver As NodeEventHandler Implements INode.MouseOver
        Public Event MouseUp As NodeEventHandler Implements INode.MouseUp
        Public Event OnFocus As NodeEventHandler Implements INode.OnFocus
        Public Event OnBlur As NodeEventHandler Implements INode.OnBlur
    End Class

    Public Class Document
        Inherits Node
        Implements IDocument

        Friend ReadOnly Browser As Engine
        Private ReadOnly Dom As New HtmlDocument
        Private ReadOnly Elements As New Dictionary(Of HtmlNode, Element)
        Private written As String = ""
        Private pageTitle As String

        Public Sub New(browser As Engine)
            Me.Browser = browser
            Page = Me
            Load("")
        End Sub

        Public Sub Write(text As String) Implements IDocument.Write
            Load(written & text)
        End Sub

        ''' <summary>The page becomes text (what DocumentText sets).</summary>
        Friend Sub Load(text As String)
            written = text
            Dom.LoadHtml(written)
            Html = Dom.DocumentNode
            Elements.Clear()
            Browser.Repaint()
        End Sub

        ''' <summary>The same element object for the same node, so that Click handlers stay.</summary>
        Friend Function ElementOf(node As HtmlNode) As Element
            If node Is Nothing Then Return Nothing
            If Not Elements.ContainsKey(node) Then Elements(node) = New Element(node, Me)
            Return Elements(node)
        End Function

        Public Function GetElementById(id As String) As IElement Implements IDocument.GetElementById
            Return ElementOf(Dom.GetElementbyId(id))
        End Function

        Public Overrides Function GetHashCode() As Integer Implements IDocument.GetHashCode
            Return MyBase.GetHashCode()
        End Function

        Public ReadOnly Property Body As IElement Implements IDocument.Body
            Get
                Return ElementOf(Html.SelectSingleNode("//body"))
            End Get
        End Property

        Public ReadOnly Property DocumentElement As IElement Implements IDocument.DocumentElement
            Get
                Return ElementOf(Html)
            End Get
        End Property

        Public Property Title As String Implements IDocument.Title
            Get
                Return If(pageTitle, If(Html.SelectSingleNode("//title")?.InnerText, ""))
            End Get
            Set(value As String)
                ' Setting the title only stores it for the getter and raises the title change. The
                ' page's title element and its text stay as they were, whereas a browser's
                ' document.title setter updates that element.
                pageTitle = value
                Browser.TitleChanged()
            End Set
        End Property

        Public ReadOnly Property Url As String Implements IDocument.Url
            Get
                ' This is always about:blank, whatever address was passed to Go, where an engine
                ' reports the loaded page's address.
                Return "about:blank"
            End Get
        End Property
        ''' <summary>
        ''' CreateAttribute, CreateElement, GetElement and GetElementsByTagName give Nothing. A DOM
        ''' gives a new node, the node at a point, or a collection that is empty when no tag
        ''' matches.
        ''' </summary>
        Public Function CreateAttribute(name As String) As IAttribute Implements IDocument.CreateAttribute
            Return Nothing
        End Function
        Public Function CreateElement(tagName As String) As IElement Implements IDocument.CreateElement
            Return Nothing
        End Function
        Public Function GetElement(x As Integer, y As Integer) As IElement Implements IDocument.GetElement
            Return Nothing
        End Function
        Public Function GetElementsByTagName(id As String) As IElementCollection Implements IDocument.GetElementsByTagName
            Return Nothing
        End Function
        ''' <summary>
        ''' No script is run and the answer is always empty, where an engine would evaluate the
        ''' script.
        ''' </summary>
        Public Function InvokeScript(script As String) As String Implements IDocument.InvokeScript
            Return ""
        End Function
        ''' <summary>
        ''' These properties are plain storage or stay Nothing. None reflects the page's forms,
        ''' links, images, cookies or colours as a browser would.
        ''' </summary>
        Public ReadOnly Property Active As IElement Implements IDocument.Active
        Public Property ActiveLinkColor As String Implements IDocument.ActiveLinkColor
        Public ReadOnly Property Anchors As IElementCollection Implements IDocument.Anchors
        Public ReadOnly Property Applets As IElementCollection Implements IDocument.Applets
        Public Property Background As String Implements IDocument.Background
        Public Property BackColor As String Implements IDocument.BackColor
        Public Property Charset As String Implements IDocument.Charset
        Public Property Cookie As String Implements IDocument.Cookie
        Public ReadOnly Property DocType As IDocumentType Implements IDocument.DocType
        Public ReadOnly Property Domain As String Implements IDocument.Domain
        Public Property ForeColor As String Implements IDocument.ForeColor
        Public ReadOnly Property Forms As IElementCollection Implements IDocument.Forms
        Public ReadOnly Property Images As IElementCollection Implements IDocument.Images
        Public ReadOnly Property Implementation As IDOMImplementation Implements IDocument.Implementation
        Public Property LinkColor As String Implements IDocument.LinkColor
        Public ReadOnly Property Links As IElementCollection Implements IDocument.Links
        Public ReadOnly Property Stylesheets As IStylesheetList Implements IDocument.Stylesheets
        Public Property VisitedLinkColor As String Implements IDocument.VisitedLinkColor
        Public ReadOnly Property Window As IWindow Implements IDocument.Window
        Public Event LoadStopped As EventHandler Implements IDocument.LoadStopped
    End Class

    Public Class Element
        Inherits Node
        Implements IElement

        Public Sub New(node As HtmlNode, page As Document)
            Html = node
            Me.Page = page
        End Sub

        ''' <summary>As IE answers: "True" or "False" for checked, "" for a missing attribute.</summary>
        Public Function GetAttribute(name As String) As String Implements IElement.GetAttribute
            If name.ToLower = "checked" Then Return If(Html.Attributes.Contains("checked"), "True", "False")
            Return WebUtility.HtmlDecode(Html.GetAttributeValue(name, ""))
        End Function

        Public Sub SetAttribute(name As String, value As String) Implements IElement.SetAttribute
            If name.ToLower <> "checked" Then
                Html.SetAttributeValue(name, value)
            ElseIf value.ToLower = "true" Or value.ToLower = "checked" Then
                Html.SetAttributeValue("checked", "checked")
            Else
                Html.Attributes.Remove("checked")
            End If
        End Sub

        Public Function HasAttribute(name As String) As Boolean Implements IElement.HasAttribute
            Return Html.Attributes.Contains(name)
        End Function

        Public Overrides Function GetHashCode() As Integer Implements IElement.GetHashCode
            Return MyBase.GetHashCode()
        End Function

        Public Property InnerText As String Implements IElement.InnerText
            Get
                Return WebUtility.HtmlDecode(Html.InnerText)
            End Get
            Set(value As String)
                Html.InnerHtml = WebUtility.HtmlEncode(value)
            End Set
        End Property

        Public Property OuterText As String Implements IElement.OuterText
            Get
                Return InnerText
            End Get
            Set(value As String)
                ' Setting likewise replaces only the content, where a browser's outerText setter
                ' replaces the element itself with the text.
                InnerText = value
            End Set
        End Property

        Public Property InnerHTML As String Implements IElement.InnerHTML
            Get
                Return Html.InnerHtml
            End Get
            Set(value As String)
                Html.InnerHtml = value
            End Set
        End Property

        Public Property OuterHTML As String Implements IElement.OuterHTML
            Get
                Return Html.OuterHtml
            End Get
            Set(value As String)
                ' On an element other than the root this replaces only the content and keeps the
                ' element itself, whereas setting outerHTML in a browser replaces the element.
                If Html Is Page.Html Then Page.Load(value) Else InnerHTML = value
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
                Return Html.Name.ToUpper
            End Get
        End Property
        Public Function AppendChild(child As IElement) As IElement Implements IElement.AppendChild
            Return Nothing
        End Function
        ''' <summary>
        ''' Blur, Focus and ScrollIntoView do nothing.
        ''' </summary>
        Public Sub Blur() Implements IElement.Blur : End Sub
        Public Sub Focus() Implements IElement.Focus : End Sub
        Public Function GetElementsByTagName(id As String) As IElementCollection Implements IElement.GetElementsByTagName
            Return Nothing
        End Function
        Public Sub ScrollIntoView(alignWithTop As Boolean) Implements IElement.ScrollIntoView : End Sub
        ''' <summary>
        ''' Sizes, offsets and scroll positions stay 0 unless set, and collections stay Nothing, as
        ''' no layout is kept per element, where an engine reports the element's box.
        ''' </summary>
        Public ReadOnly Property All As IElementCollection Implements IElement.All
        Public ReadOnly Property Children As IElementCollection Implements IElement.Children
        Public ReadOnly Property ClientWidth As Integer Implements IElement.ClientWidth
        Public ReadOnly Property ClientHeight As Integer Implements IElement.ClientHeight
        Public ReadOnly Property ScrollHeight As Integer Implements IElement.ScrollHeight
        Public ReadOnly Property ScrollWidth As Integer Implements IElement.ScrollWidth
        Public Property ScrollLeft As Integer Implements IElement.ScrollLeft
        Public Property ScrollTop As Integer Implements IElement.ScrollTop
        Public ReadOnly Property OffsetHeight As Integer Implements IElement.OffsetHeight
        Public ReadOnly Property OffsetWidth As Integer Implements IElement.OffsetWidth
        Public ReadOnly Property OffsetLeft As Integer Implements IElement.OffsetLeft
        Public ReadOnly Property OffsetTop As Integer Implements IElement.OffsetTop
        Public ReadOnly Property OffsetParent As IElement Implements IElement.OffsetParent
        Public Property TabIndex As Integer Implements IElement.TabIndex
        Public Property Disabled As Boolean Implements IElement.Disabled
        Public ReadOnly Property ContentStream As IO.Stream Implements IElement.ContentStream
    End Class

End Namespace
