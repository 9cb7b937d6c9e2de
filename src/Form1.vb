' Hosts an HTML and CSS editor with a live preview and a DOM explorer. The text in
' FastColoredTextBox1 is pushed into WebBrowser1 on demand. Each completed load stores the
' browser's document in sDoc, rebuilds the tree of elements under the second-level tree node, and
' shows the document in PropertyGrid1. Clicking a tree node looks its element up by the id held in
' the node's Tag, while clicking in the page finds the element under the mouse and selects the
' matching node through FindNode. Both directions rely on listed elements having an id, which the
' outline loader supplies from the shared elID counter.
Imports FastColoredTextBoxNS
Imports System.Drawing.Drawing2D
Imports System.IO

Public Class Form1
    ''' <summary>
    ''' Size used to place the close image drawn on each tab; TabControl1_DrawItem shows the worked
    ''' position.
    ''' </summary>
    Private m_Xwid As Integer = 8
    ''' <summary>
    ''' Inset in pixels between a tab's rectangle and its text area; the text area's width and
    ''' height each lose three times this value.
    ''' </summary>
    Private Const TAB_MARGIN As Integer = 3

    ' The HTMLDocument which we are exploring
    Private WithEvents sDoc As HtmlDocument
    ''' <summary>
    ''' oEl keeps the element last clicked in the page. elID is the running number for generated
    ''' ids: it starts at zero and is never reset, so within one form instance the generated ids
    ''' de0, de1, de2 and so on stay distinct across reloads.
    ''' </summary>
    Private oEl As HtmlElement, elID As Int32

    ''' <summary>
    ''' Disposes the browser, editor, tree and grid when the form closes; Form1_FormClosing also
    ''' handles this event.
    ''' </summary>
    Private Sub frmDocExplorer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        WebBrowser1.Dispose()
        FastColoredTextBox1.Dispose()
        TreeView1.Dispose()
        PropertyGrid1.Dispose()

    End Sub
    ''' <summary>
    ''' Runs at load, before any DocumentCompleted, so sDoc and the grid start on whatever document
    ''' the browser holds at that moment; Form1_Load also handles this event.
    ''' </summary>
    Private Sub frmDocExplorer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Store the Webbrowser's HTMLDocument
        sDoc = WebBrowser1.Document
        ' Present it in the Property Grid
        PropertyGrid1.SelectedObject = sDoc

    End Sub
    ''' <summary>
    ''' Rebuilds the outline under the first child of the tree's first node from the current
    ''' document body. Only body children that have children of their own become top-level nodes,
    ''' and GetChildElements then walks each of them. Each node's Name and Tag hold the element id,
    ''' which the two click handlers use to link the tree and the page.
    ''' </summary>
    Private Sub LoadDocumentOutline()

        ' These elements are possible roots, so extract them 
        ' to our ElementRoots collection. The element root are
        ' the roots of your DOM/parent elements.
        Dim tRoot As HtmlElement
        Dim TNode As TreeNode
        ' Any failure, such as a document with no body or a tree lacking those two nodes, skips
        ' the statement and continues, so EndUpdate and the cursor reset still run.
        On Error Resume Next

        TreeView1.Cursor = Cursors.WaitCursor
        ' BeginUpdate and EndUpdate bracket the rebuild so the tree is redrawn once rather than
        ' after each added node.
        TreeView1.BeginUpdate()
        ' Rebuild the outline: drop the nodes of the previous document
        TreeView1.Nodes(0).Nodes(0).Nodes.Clear()
        ' Loop through extracting each root element
        For Each tRoot In WebBrowser1.Document.Body.Children

            ' If the root has children
            If tRoot.Children.Count > 0 Then

                ' Add an ID to it if it is missing one
                If IsNothing(tRoot.Id) Then
                    ' Id is read into the node only after this, so the node carries the generated
                    ' value that GetElementById will look up later.
                    tRoot.SetAttribute("ID", "de" & elID)
                    ' increment
                    elID += 1

                End If

                ' Make the root node for the element extracted,
                ' given that it is a DOM/parent element.
                TNode = New TreeNode
                TNode.Text = "<" & tRoot.TagName & ">"
                TNode.Name = tRoot.Id
                TNode.Tag = tRoot.Id
                TNode.ImageIndex = GetIconID(tRoot.TagName)
                TNode.SelectedImageIndex = GetIconID(tRoot.TagName)
                GetChildElements(TNode, tRoot)
                ' The node is added only after its subtree is built, so the whole branch enters
                ' the visible tree in one call.
                TreeView1.Nodes(0).Nodes(0).Nodes.Add(TNode)

            End If
        Next

        TreeView1.ExpandAll()

        TreeView1.EndUpdate()
        TreeView1.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Recursively adds a node under oNode for each child of oElement, depth first, and gives any
    ''' element whose Id is Nothing a generated id, as the root loop does. Unlike the root loop, it
    ''' keeps childless elements and recurses only into elements that have children. Example: a DIV
    ''' holding a P and an IMG, neither with an id, gets two leaf nodes whose Tags are the next two
    ''' generated ids.
    ''' </summary>
    Private Sub GetChildElements(ByVal oNode As TreeNode, ByVal oElement As HtmlElement)

        ' This generates a directory like (file & folder) listing
        Dim Ele As HtmlElement, eNode As TreeNode

        For Each Ele In oElement.Children

            ' Check that the element has an id attribute.  Add one if none exists.
            If IsNothing(Ele.Id) Then
                Ele.SetAttribute("ID", "de" & elID)
                ' increment
                elID += 1
            End If
            eNode = New TreeNode
            eNode.Text = "<" & Ele.TagName & ">"
            eNode.Name = Ele.Id
            eNode.Tag = Ele.Id
            eNode.ImageIndex = GetIconID(Ele.TagName)
            eNode.SelectedImageIndex = GetIconID(Ele.TagName)

            ' Get the Child elements
            If Ele.Children.Count > 0 Then GetChildElements(eNode, Ele)

            ' Add to parent nodes collection
            oNode.Nodes.Add(eNode)
        Next

    End Sub
    ''' <summary>
    ''' Compares the tag name case-sensitively against upper-case names and returns an index into
    ''' the tree's image list. Any unlisted name, including a lower-case one, gets 2. TABLE and
    ''' TBODY share 1, so GetIconID("TBODY") returns 1 and GetIconID("DIV") returns 2.
    ''' </summary>
    Private Function GetIconID(ByVal strTag As String) As Integer

        ' Get the icon ID from the Imagelist control.
        ' Keyed is easy, so use it. This is needed, because 
        ' not all tags have a corresponding icon.
        ' Therefore, the default tag icon is used.
        Select Case strTag
            Case "TABLE"
                Return 1
            Case "TBODY"
                Return 1
            Case "A"
                Return 7
            Case "B"
                Return 8
            Case "SCRIPT"
                Return 19
            Case "H1"
                Return 24
            Case "H2"
                Return 25
            Case "H3"
                Return 26
            Case "H4"
                Return 27
            Case "H5"
                Return 28
            Case "H6"
                Return 29
            Case "TR"
                Return 4
            Case "TD"
                Return 3
            Case "UL"
                Return 5
            Case "LI"
                Return 16
            Case "SELECT"
                Return 22
            Case "IMG"
                Return 15
            Case "P"
                Return 18
            Case "BUTTON"
                Return 20
            Case "FONT"
                Return 12
            Case "INPUT"
                Return 21
            Case "FORM"
                Return 13
            Case "CENTER"
                Return 9

            Case Else

                Return 2
        End Select

    End Function
    ''' <summary>
    ''' A node tagged "DOC" or "BODY" shows the document or the body directly. Any other non-empty
    ''' Tag is taken as an element id and looked up in sDoc, the document stored at the last load.
    ''' </summary>
    Private Sub tvDoc_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick

        ' When a node is clicked!
        Dim eEl As HtmlElement

        Select Case e.Node.Tag
            Case "DOC"
                ' Set the Document node editor
                PropertyGrid1.SelectedObject = WebBrowser1.Document

            Case "BODY"
                ' Set the Body node editor
                PropertyGrid1.SelectedObject = WebBrowser1.Document.Body

            Case Else
                ' Set the selected element in our node collection
                If Not (IsNothing(e.Node.Tag)) Then
                    ' The Tag is passed as the id string. ScrollIntoView(False) then lines the
                    ' element up with the bottom of the view rather than the top.
                    eEl = sDoc.GetElementById(e.Node.Tag)
                    PropertyGrid1.SelectedObject = eEl
                    ' Scroll it into view
                    eEl.ScrollIntoView(False)
                End If

        End Select


    End Sub
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs)

        'Set the WebBrowser1 document, because it may have changed. 
        sDoc = WebBrowser1.Document

        ' Load the DOM element
        LoadDocumentOutline()

        ' Present the HTMLDocument in the Property Grid
        PropertyGrid1.SelectedObject = sDoc


    End Sub

    ''' <summary>
    ''' sDoc is declared WithEvents, so each assignment in DocumentCompleted moves this handler to
    ''' the new document. The element under the mouse goes to the grid, then FindNode searches the
    ''' whole tree for a node whose Tag equals that element's id. An element with no node, such as a
    ''' childless top-level one, leaves the tree selection unchanged, and any exception is
    ''' swallowed.
    ''' </summary>
    Private Sub sDoc_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.HtmlElementEventArgs) Handles sDoc.Click
        Dim oP As Point
        Dim oNode As TreeNode
        Try

            ' GetElementFromPoint expects client coordinates, which ClientMousePosition reports.
            oP = e.ClientMousePosition
            oEl = sDoc.GetElementFromPoint(oP)
            PropertyGrid1.SelectedObject = oEl
            ' Select the tree node
            oNode = FindNode(TreeView1.Nodes(0), oEl.Id)
            If Not IsNothing(oNode) Then
                TreeView1.SelectedNode = oNode
                ' Giving the tree focus makes the newly selected node show as highlighted.
                TreeView1.Select()
                oNode.EnsureVisible()
            End If

        Catch ex As Exception
            ' Suppressed
        End Try

    End Sub
    ''' <summary>
    ''' Depth-first search that returns the first node whose Tag equals SearchVal, starting with
    ''' ParentNode itself, or Nothing if none matches. The function name doubles as the return
    ''' variable: the recursive result is stored in it, and Exit Function returns it as soon as it
    ''' is not Nothing. Example: with a root tagged "DOC", a child "BODY" and grandchildren "de0"
    ''' and "de1", a search for "de1" checks DOC, BODY and de0, then returns de1.
    ''' </summary>
    Public Function FindNode(ByVal ParentNode As TreeNode, ByVal SearchVal As String) As TreeNode
        Dim oNode As TreeNode
        ' Tag is an Object, so this is a late-bound comparison with the string.
        If ParentNode.Tag = SearchVal Then Return ParentNode
        For Each oNode In ParentNode.Nodes
            FindNode = FindNode(oNode, SearchVal)
            If Not FindNode Is Nothing Then Exit Function
        Next
        Return Nothing
    End Function


    ''' <summary>
    ''' Loads a file into the editor of the focused tab: HTML into FastColoredTextBox1 for TabPage1,
    ''' and CSS into FastColoredTextBox2 for TabPage2. Focus tries to move focus to the page and
    ''' returns whether it succeeded, so the call itself decides which branch runs.
    ''' </summary>
    Private Sub AbrirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbrirToolStripMenuItem.Click
        If TabPage1.Focus Then
            Dim A As New OpenFileDialog
            A.Filter = "Html [*.html*]|*.html*|all files(*.*)|*.*"

            A.CheckPathExists = True
            A.Title = "Abrir Archivo"
            A.ShowDialog(Me)
            Try
                ' OpenFile throws when the dialog was cancelled (no file name), which leaves the
                ' editor text unchanged; any other failure to read the file is reported.
                A.OpenFile().Close()
                ' The dialog's own stream was opened only to test that a file was chosen; this
                ' reader does the actual read and is closed right after.
                Dim Stream As StreamReader = File.OpenText(A.FileName)
                FastColoredTextBox1.Text = Stream.ReadToEnd
                Stream.Close()
            Catch ex As Exception
                ' A cancelled dialog leaves FileName empty, so that failure shows no message.
                If A.FileName <> "" Then MsgBox(ex.Message, MsgBoxStyle.Critical, A.Title)
            End Try
        End If
        If TabPage2.Focus Then
            Dim A As New OpenFileDialog
            A.Filter = "Style Sheets [*.css*]|*.css*|all files(*.*)|*.*"


            A.CheckPathExists = True
            A.Title = "Abrir Archivo"
            A.ShowDialog(Me)
            Try
                A.OpenFile().Close()
                Dim Stream As StreamReader = File.OpenText(A.FileName)
                FastColoredTextBox2.Text = Stream.ReadToEnd
                Stream.Close()
            Catch ex As Exception
                If A.FileName <> "" Then MsgBox(ex.Message, MsgBoxStyle.Critical, A.Title)
            End Try
        End If
    End Sub

    Private Sub CSSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Same open-and-read sequence as the TabPage2 branch above, but it always fills the CSS
    ''' editor.
    ''' </summary>
    Private Sub NuevaHojaDeEstiloCSSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim A As New OpenFileDialog
        A.Filter = "Style Sheets [*.css*]|*.css*|all files(*.*)|*.*"

        A.CheckPathExists = True
        A.Title = "Abrir Archivo"
        A.ShowDialog(Me)
        Try
            A.OpenFile().Close()
            Dim Stream As StreamReader = File.OpenText(A.FileName)
            FastColoredTextBox2.Text = Stream.ReadToEnd
            Stream.Close()
        Catch ex As Exception
            If A.FileName <> "" Then MsgBox(ex.Message, MsgBoxStyle.Critical, A.Title)
        End Try
    End Sub

    Private Sub NuevaHojaEnBlancoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        FastColoredTextBox1.Clear()
        FastColoredTextBox1.Text = ""
    End Sub
    ''' <summary>
    ''' Writes the focused tab's editor text to a chosen file: HTML or PHP from the first editor,
    ''' CSS from the second. The tab is picked by the Focus result, as when opening.
    ''' </summary>
    Private Sub GuardarComoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GuardarComoToolStripMenuItem.Click
        If TabPage1.Focus Then

            Dim A As New SaveFileDialog
            A.Filter = "Html (*.html)|*.html|html(*.html*)|*.html|php(*.php*)|*.php*|All files(*.*)|*.*"
            A.CheckPathExists = True
            A.Title = "Guardar Como"
            A.ShowDialog(Me)

            Try
                ' CreateText overwrites an existing file and writes UTF-8. A cancelled dialog
                ' leaves no file name and makes it throw, which writes nothing; any other failure
                ' is reported. Using closes the file also when writing fails.
                Using sr As StreamWriter = File.CreateText(A.FileName)
                    sr.Write(FastColoredTextBox1.Text)
                    sr.Flush()
                End Using

            Catch ex As Exception
                If A.FileName <> "" Then MsgBox(ex.Message, MsgBoxStyle.Critical, A.Title)
            End Try
        End If
        If TabPage2.Focus Then

            Dim A As New SaveFileDialog
            A.Filter = "Hojas de estilo CSS(*.css*)|*.css*|All files(*.*)|*.*"
            A.CheckPathExists = True
            A.Title = "Guardar Como"
            A.ShowDialog(Me)

            Try
                Using sr As StreamWriter = File.CreateText(A.FileName)
                    sr.Write(FastColoredTextBox2.Text)
                    sr.Flush()
                End Using

            Catch ex As Exception
                If A.FileName <> "" Then MsgBox(ex.Message, MsgBoxStyle.Critical, A.Title)
            End Try
        End If


    End Sub
    Private Sub AcercaDeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AcercaDeToolStripMenuItem.Click

        Form2.Show()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Form2.Show()

    End Sub
    ''' <summary>
    ''' End stops the process at once, and Visual Basic code such as the FormClosing handlers does
    ''' not run, so on this path nothing is disposed and splash is not closed.
    ''' </summary>
    Private Sub SalirToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem1.Click

        End
    End Sub
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Closing this form also closes the splash window.
        splash.Close()

    End Sub

    ''' <summary>
    ''' Moves Panel1 onto the selected tab page, sets the caption from the title box, copies the
    ''' editor text into RichTextBox2 and shows the welcome window.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Panel1.Parent = TabControl1.SelectedTab

        Text = "Creative web design - " & ToolStripTextBox2.Text
        RichTextBox2.Text = FastColoredTextBox1.Text
        welcome.Show()
     
    End Sub
    Private Sub SplitContainer1_Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SplitContainer1.Panel2.Paint

    End Sub
    ''' <summary>
    ''' Opens a separate Form1 with its own editor, browser, outline and elID counter; this window
    ''' stays open.
    ''' </summary>
    Private Sub NuevoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NuevoToolStripMenuItem.Click
        Dim ventana_nueva As New Form1
        ventana_nueva.Show()


    End Sub
    Private Sub GuardarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub DescargarActualizacionesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DescargarActualizacionesToolStripMenuItem.Click
        actualizar.Show()
    End Sub
    ''' <summary>
    ''' On each tick, if the displayed page's text contains one of several Spanish error or cancel
    ''' messages, or its title contains the service activation text, the browser is given
    ''' RichTextBox4's text instead. Each check reads the browser again, and setting DocumentText
    ''' starts a new load that raises DocumentCompleted and rebuilds the outline.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick


        If WebBrowser1.DocumentText.Contains("Navegación cancelada") Then

            Me.WebBrowser1.DocumentText = Me.RichTextBox4.Text

        End If

        If WebBrowser1.DocumentText.Contains("Internet Explorer no puede") Then

            Me.WebBrowser1.DocumentText = Me.RichTextBox4.Text


        End If

        If WebBrowser1.DocumentText.Contains("No se puede mostrar esta página") Then

            Me.WebBrowser1.DocumentText = Me.RichTextBox4.Text
        End If

        If WebBrowser1.DocumentTitle.Contains("Activación de Servicios") Then

            Me.WebBrowser1.DocumentText = Me.RichTextBox4.Text
        End If
        If WebBrowser1.DocumentText.Contains("Se canceló la navegación a la página web") Then

            Me.WebBrowser1.DocumentText = Me.RichTextBox4.Text
        End If
        If WebBrowser1.DocumentText.Contains("Este programa no puede") Then

            WebBrowser1.DocumentText = RichTextBox4.Text
        End If
    End Sub

    ''' <summary>
    ''' Appends four spaces at the end of the whole editor text when Tab is pressed, not at the
    ''' caret.
    ''' </summary>
    Private Sub RichTextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Tab Then
            FastColoredTextBox1.Text = FastColoredTextBox1.Text & "    "
        End If
    End Sub

    ''' <summary>
    ''' Owner-draws each tab: a background image chosen by selection state, the page text in a
    ''' rectangle inset by TAB_MARGIN, and a 15 by 15 close image near its top right. The brushes,
    ''' font and string formats are created on each call and disposed at the end.
    ''' </summary>
    Private Sub TabControl1_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        Dim tr As RectangleF
        Dim r As Rectangle = TabControl1.GetTabRect(e.Index)
        Dim br As New SolidBrush(Color.Black)
        Dim br2 As New SolidBrush(Color.Black)
        Dim sf As New StringFormat
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center
        Dim f As Font
        If (e.State And DrawItemState.Selected) <> 0 Then
            e.Graphics.DrawImage(My.Resources.pestaña1, r)
            br.Color = Color.Black
            br2.Color = Color.Black
            ' Inflate grows r in place, so the second background drawing below uses the enlarged
            ' rectangle. The selected tab grows 3 pixels per side horizontally, the others 1.
            r.Inflate(3, 2)
        Else
            e.Graphics.DrawImage(My.Resources.pestaña_atras, r)
            br.Color = Color.DimGray
            br2.Color = Color.DimGray
            r.Inflate(1, 2)
        End If

        ' For side tabs, the origin moves to the tab's horizontal centre, a third of the way down,
        ' and the axes turn 90 degrees, or 270 for left alignment. r is then rebuilt in the turned
        ' frame with width and height swapped. Example: r of (-3,-2,26,104) gives origin (10,32)
        ' and a new r of (-34,-13,104,26).
        If TabControl1.Alignment = TabAlignment.Left Or TabControl1.Alignment = TabAlignment.Right Then
            Dim angle As Single = 90
            If TabControl1.Alignment = TabAlignment.Left Then angle = 270
            Dim p As New PointF(r.Left + (r.Width \ 2), r.Top + (r.Height \ 3))
            e.Graphics.TranslateTransform(p.X, p.Y)
            e.Graphics.RotateTransform(angle)
            r = New Rectangle(-r.Height \ 3, -r.Width \ 2, r.Height, r.Width)
        End If


        Dim Rect As Rectangle = TabControl1.GetTabRect(e.Index)
        ' tr comes from a fresh GetTabRect, so the text area ignores the inflation above. Example:
        ' a tab at (0,0,100,20) gives tr of (3,3,91,11).
        tr = New RectangleF(Rect.Left + TAB_MARGIN, Rect.Y + TAB_MARGIN, Rect.Width - (3 * TAB_MARGIN), Rect.Height - (3 * TAB_MARGIN))
        Dim s As New StringFormat()

        If (e.State And DrawItemState.Selected) <> 0 Then
            e.Graphics.DrawImage(My.Resources.pestaña1, r)
            br.Color = Color.Black
            br2.Color = Color.Black
            r.Inflate(3, 1)
        Else
            e.Graphics.DrawImage(My.Resources.pestaña_atras, r)
            br.Color = Color.DimGray
            br2.Color = Color.DimGray
            r.Inflate(1, 3)
        End If
        f = New Font(Font, FontStyle.Regular)
        s.Alignment = StringAlignment.Center

        e.Graphics.DrawString(TabControl1.TabPages(e.Index).Text, f, br, tr, s)
        ' With m_Xwid at 8, the close image sits at x = tr.Right - 18 and y = tr.Top, so for the
        ' example tab it is drawn at (76,3).
        e.Graphics.DrawImage(My.Resources.cerrar4, tr.Right - m_Xwid - 10, tr.Top + m_Xwid - 8, 15, 15)

        ' ResetTransform clears the translation and rotation so they do not carry over into later
        ' drawing on this Graphics.
        e.Graphics.ResetTransform()
        br.Dispose()
        br2.Dispose()
        f.Dispose()
        sf.Dispose()
        s.Dispose()

    End Sub

    ''' <summary>
    ''' The edit menu commands act only on FastColoredTextBox1, whichever tab is shown.
    ''' </summary>
    Private Sub SeleccionarTodoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeleccionarTodoToolStripMenuItem.Click
        FastColoredTextBox1.SelectAll()
    End Sub

    Private Sub BorrarTodoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarTodoToolStripMenuItem.Click
        FastColoredTextBox1.Clear()
    End Sub

    Private Sub CopiarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopiarToolStripMenuItem.Click
        FastColoredTextBox1.Copy()
    End Sub

    Private Sub CortarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CortarToolStripMenuItem.Click
        FastColoredTextBox1.Cut()
    End Sub

    Private Sub PegarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PegarToolStripMenuItem.Click

        FastColoredTextBox1.Paste()

    End Sub
    ''' <summary>
    ''' Brings Panel1 in front of SplitContainer1.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        SplitContainer1.SendToBack()
        Panel1.BringToFront()


    End Sub
    ''' <summary>
    ''' Brings SplitContainer1 forward and renders the current editor text; the new load raises
    ''' DocumentCompleted, which rebuilds the outline.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Panel1.SendToBack()
        SplitContainer1.BringToFront()
        WebBrowser1.DocumentText = ""
        WebBrowser1.DocumentText = FastColoredTextBox1.Text

    End Sub

    ''' <summary>
    ''' Clears the editor of the tab that accepts focus, chosen the same way as in the open and save
    ''' handlers.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If TabPage1.Focus Then
            FastColoredTextBox1.Clear()

        End If
        If TabPage2.Focus Then
            FastColoredTextBox2.Clear()


        End If
    End Sub
    Private Sub ToolStripTextBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox2.Click

        Text = "Creative web design - " & ToolStripTextBox2.Text

    End Sub
    ''' <summary>
    ''' Keeps the form caption in step with the title box as it is typed.
    ''' </summary>
    Private Sub ToolStripTextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox2.TextChanged


        Text = "Creative web design - " & ToolStripTextBox2.Text

    End Sub
    Private Sub ConfiguracionesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguracionesToolStripMenuItem.Click

        preferencias.Show()
    End Sub

    ''' <summary>
    ''' While the left button is held over the tool strip, Button3 follows the cursor in form client
    ''' coordinates. The menu strip comes forward only when Button3's Top exactly equals Button2's,
    ''' and goes back only when it equals Button4's.
    ''' </summary>
    Private Sub ToolStrip1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStrip1.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Button3.Location = PointToClient(Cursor.Position)
            If Button3.Top = Button2.Top Then
                MenuStrip1.BringToFront()
            End If
            If Button3.Top = Button4.Top Then
                MenuStrip1.SendToBack()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each edit mirrors the text into RichTextBox2 and blanks the preview, so the browser shows
    ''' the edited page again only after ToolStripButton3 renders it.
    ''' </summary>
    Private Sub FastColoredTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As FastColoredTextBoxNS.TextChangedEventArgs) Handles FastColoredTextBox1.TextChanged
        RichTextBox2.Text = FastColoredTextBox1.Text
        WebBrowser1.DocumentText = ""
    End Sub

    ''' <summary>
    ''' This is the handler wired to the browser. After each completed load, including loads started
    ''' by setting DocumentText, it refreshes sDoc, rebuilds the tree and shows the new document in
    ''' the grid.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted


        ' Set the WebBrowser1 document
        sDoc = WebBrowser1.Document

        ' Load the DOM root element
        LoadDocumentOutline()

        ' Present the HTMLDocument in the Property Grid
        PropertyGrid1.SelectedObject = sDoc
    End Sub

    Private Sub TabControl1_Selected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabControl1.Selected


    End Sub
End Class
