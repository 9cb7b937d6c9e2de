' Stand-in for a browser engine: a plain substitute for Mono's WebBrowser engine, not a real renderer.
' EngineCore holds every IWebBrowser member under its IL name (get_X, add_X, Load, ...); the mono-webkit.dll
' that Emitter writes at build time implements IWebBrowser by forwarding to them. It paints the text of each
' element on a line of its own on the WebBrowser control and maps a point back to the element of that line.
Imports System.Windows.Forms ' only here: project-wide it would make HtmlDocument ambiguous with HtmlAgilityPack's

Public Class EngineCore
    Implements INavigation, IWindow
    Private Const RowHeight As Integer = 18
    Private ReadOnly doc As Doc
    Private host As Control, dead As Boolean, loads As Integer, firstRow As Integer, marked As HtmlNode, clickPoint As Point?

    Public Event KeyDown As NodeEventHandler
    Public Event KeyPress As NodeEventHandler
    Public Event KeyUp As NodeEventHandler
    Public Event MouseClick As NodeEventHandler
    Public Event MouseDoubleClick As NodeEventHandler
    Public Event MouseDown As NodeEventHandler
    Public Event MouseEnter As NodeEventHandler
    Public Event MouseLeave As NodeEventHandler
    Public Event MouseMove As NodeEventHandler
    Public Event MouseUp As NodeEventHandler
    Public Event Focus As EventHandler
    Public Event Alert As AlertEventHandler
    Public Event LoadStarted As LoadStartedEventHandler
    Public Event LoadCommited As LoadCommitedEventHandler
    Public Event ProgressChanged As ProgressChangedEventHandler
    Public Event LoadFinished As LoadFinishedEventHandler
    Public Event StatusChanged As StatusChangedEventHandler
    Public Event SecurityChanged As SecurityChangedEventHandler
    Public Event ContextMenuShown As ContextMenuEventHandler
    Public Event NavigationRequested As NavigationRequestedEventHandler
    Private Event WindowEvent As EventHandler Implements IWindow.Load, IWindow.Unload, IWindow.OnFocus, IWindow.OnBlur, IWindow.Error, IWindow.Scroll

    Public ReadOnly Property Initialized As Boolean
    Public Property Offline As Boolean
    Public Property Name As String = "" Implements IWindow.Name
    Public ReadOnly Property StatusText As String = "" Implements IWindow.StatusText
    Public ReadOnly Property Frames As IWindowCollection Implements IWindow.Frames
    Public ReadOnly Property History As IHistory Implements IWindow.History
    Public ReadOnly Property CanGoBack As Boolean Implements INavigation.CanGoBack, INavigation.CanGoForward
    Public ReadOnly Property HistoryCount As Integer Implements INavigation.HistoryCount

    Sub New()
        doc = New Doc(Me)
    End Sub

    ' CreateNewWindow's delegate returns Boolean, which a VB event cannot have (BC31084): plain accessors instead.
    Public Sub add_CreateNewWindow(handler As CreateNewWindowEventHandler)
    End Sub

    Public Sub remove_CreateNewWindow(handler As CreateNewWindowEventHandler)
    End Sub

    Public ReadOnly Property Document As IDocument Implements IWindow.Document
        Get
            Return doc
        End Get
    End Property

    Public ReadOnly Property Window As IWindow Implements IWindow.Parent, IWindow.Top
        Get
            Return Me
        End Get
    End Property

    Public ReadOnly Property Navigation As INavigation
        Get
            Return Me
        End Get
    End Property

    ''' <summary>The document exists from construction (blank); Load hooks the control and announces it.</summary>
    Public Function Load(handle As IntPtr, width As Integer, height As Integer) As Boolean
        Dim c = Control.FromHandle(handle)
        If c IsNot Nothing AndAlso c IsNot host Then
            host = c ' typed Control: WebBrowserBase hides Paint and MouseClick behind throwing versions
            AddHandler host.Paint, AddressOf PaintRows
            AddHandler host.MouseClick, AddressOf ClickRow
        End If
        _Initialized = True
        Announce()
        Return True
    End Function

    ''' <summary>May come twice, maybe on the finalizer thread: touches no control.</summary>
    Public Sub Shutdown()
        dead = True
    End Sub

    Public Sub FocusIn(focus As FocusOption)
    End Sub

    Public Sub Resize(width As Integer, height As Integer)
    End Sub

    Public Sub Activate() Implements IWindow.Focus, INavigation.Stop
    End Sub

    Public Sub Deactivate()
    End Sub

    Public Sub FocusOut()
    End Sub

    Public Sub ExecuteScript(script As String)
    End Sub

    Public Sub Render(data As Byte())
        Render(Text.Encoding.UTF8.GetString(data))
    End Sub

    Public Sub Render(html As String)
        doc.Parse(html)
        Announce()
    End Sub

    Public Sub Render(html As String, uri As String, contentType As String)
        Render(html)
    End Sub

    ''' <summary>Raises LoadStarted then LoadFinished later on the UI thread; a newer load supersedes one not yet announced.</summary>
    Friend Sub Announce()
        loads += 1
        firstRow = 0
        marked = Nothing
        Dim this = loads
        If host Is Nothing OrElse Not host.IsHandleCreated Then Return
        host.Invalidate()
        host.BeginInvoke(New MethodInvoker(Sub() Finish(this)))
    End Sub

    Private Sub Finish(this As Integer)
        If this <> loads OrElse dead Then Return
        Try
            RaiseEvent LoadStarted(Me, New LoadStartedEventArgs("about:blank", ""))
            RaiseEvent LoadFinished(Me, New LoadFinishedEventArgs("about:blank"))
        Catch ex As System.Exception
            Application.OnThreadException(ex) ' Mono would swallow it in a BeginInvoke callback
        End Try
    End Sub

    ' ---- INavigation: no network, every address gives a blank document
    Public Sub Go(url As String) Implements INavigation.Go
        Render("")
    End Sub

    Public Sub Go(url As String, flags As LoadFlags) Implements INavigation.Go
        Render("")
    End Sub

    Public Sub Home() Implements INavigation.Home
        Render("")
    End Sub

    Public Sub Reload() Implements INavigation.Reload
        Announce()
    End Sub

    Public Sub Reload(options As ReloadOption) Implements INavigation.Reload
        Announce()
    End Sub

    Public Sub Go(index As Integer) Implements INavigation.Go
    End Sub

    Public Sub Go(index As Integer, relative As Boolean) Implements INavigation.Go
    End Sub

    Public Function Back() As Boolean Implements INavigation.Back, INavigation.Forward
        Return False
    End Function

    ' ---- IWindow
    Public Sub Open(url As String) Implements IWindow.Open
        Go(url)
    End Sub

    Public Sub ScrollTo(x As Integer, y As Integer) Implements IWindow.ScrollTo
    End Sub

    Public Sub NoHandler(eventName As String, handler As EventHandler) Implements IWindow.AttachEventHandler, IWindow.DetachEventHandler
    End Sub

    Public Overrides Function Equals(obj As Object) As Boolean Implements IWindow.Equals
        Return obj Is Me
    End Function

    Public Overrides Function GetHashCode() As Integer Implements IWindow.GetHashCode
        Return MyBase.GetHashCode()
    End Function

    ' ---- the plain rendering: one line per element of the body, indented by depth
    Private Function Rows() As List(Of Tuple(Of HtmlNode, Integer))
        Dim list As New List(Of Tuple(Of HtmlNode, Integer))
        Dim walk As Action(Of HtmlNode, Integer) =
            Sub(n, depth)
                For Each c In n.ChildNodes
                    If c.NodeType = HtmlNodeType.Element Then
                        list.Add(Tuple.Create(c, depth))
                        walk(c, depth + 1)
                    End If
                Next
            End Sub
        walk(DirectCast(doc.Body, Elem).N, 0)
        Return list
    End Function

    Private Sub PaintRows(sender As Object, e As PaintEventArgs)
        Dim c = DirectCast(sender, Control), y = 0
        e.Graphics.Clear(Color.White)
        For Each r In Rows().Skip(firstRow)
            Dim own = String.Concat(From t In r.Item1.ChildNodes Where t.NodeType = HtmlNodeType.Text Select t.InnerText)
            own = String.Join(" ", HtmlEntity.DeEntitize(own).Split({" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries))
            If r.Item1 Is marked Then e.Graphics.FillRectangle(Brushes.LightSteelBlue, 0, y, c.Width, RowHeight)
            TextRenderer.DrawText(e.Graphics, If(own = "", "<" & r.Item1.Name & ">", own), c.Font, New Point(4 + 16 * r.Item2, y + 2),
                                  If(own = "", Color.Gray, Color.Black))
            y += RowHeight
        Next
    End Sub

    ''' <summary>Mono raises HtmlDocument.Click with position (0,0), so the real point is used while it is dispatched.</summary>
    Private Sub ClickRow(sender As Object, e As MouseEventArgs)
        clickPoint = e.Location
        Try
            doc.FireClick()
        Finally
            clickPoint = Nothing
        End Try
    End Sub

    Friend Function ElementAt(x As Integer, y As Integer) As Elem
        If clickPoint.HasValue Then y = clickPoint.Value.Y
        Dim r = Rows(), i = firstRow + y \ RowHeight
        Return If(y >= 0 AndAlso i < r.Count, New Elem(r(i).Item1, doc), DirectCast(doc.Body, Elem))
    End Function

    Friend Sub Reveal(n As HtmlNode)
        Dim i = Rows().FindIndex(Function(r) r.Item1 Is n)
        If host Is Nothing OrElse i < 0 Then Return
        marked = n
        If i < firstRow OrElse i >= firstRow + host.Height \ RowHeight Then firstRow = i
        host.Invalidate()
    End Sub
End Class
