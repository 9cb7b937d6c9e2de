''' <summary>The preview's jobs: outline, tree click, preview click and the error page fallback.</summary>
Public Class PreviewTests

    Private Const Page As String = "<html><head><title>Prueba</title></head><body><h1>suelto</h1>" &
        "<table><tr><td>celda</td></tr></table><div id=""propio""><h1>Titulo</h1><p>texto <b>negrita</b></p><span>x</span></div></body></html>"

    Private Shared Function Preview(ByVal html As String) As Dorvevan.Form1
        Dim f = OpenMain()
        f.FastColoredTextBox1.Text = html
        f.ToolStripButton3.PerformClick()
        ' The wait applies only to pages that contain a table; for other pages the condition is
        ' true at once and the test carries on without waiting.
        Assert.True(WaitUntil(Function() Body(f).Nodes.Count > 0 OrElse Not html.Contains("<table>")))
        Return f
    End Function

    Private Shared Function Body(ByVal f As Dorvevan.Form1) As TreeNode
        ' The first root node is the document and its first child is the body, as the click test
        ' below also relies on.
        Return f.TreeView1.Nodes(0).Nodes(0)
    End Function

    Private Shared Function Outline(ByVal n As TreeNode) As String
        ' Each child is written as its text, its image index and its children in parentheses, so a
        ' leaf such as a TD with icon 3 comes out as <TD>3().
        Return String.Concat(n.Nodes.Cast(Of TreeNode)().Select(Function(c) c.Text & c.ImageIndex & "(" & Outline(c) & ")"))
    End Function

    Private Shared Function Descendants(ByVal n As TreeNode) As List(Of TreeNode)
        ' Nodes are flattened depth first, each node coming before its own descendants.
        Return n.Nodes.Cast(Of TreeNode)().SelectMany(Function(c) {c}.Concat(Descendants(c))).ToList()
    End Function

    Private Shared Sub ClickAt(ByVal c As Control, ByVal p As Point)
        Xdo(At(c, p.X, p.Y) & " click 1")
        ' The pump gives the click handlers time to update the grid and the tree selection before
        ' the asserts.
        Pump(300)
    End Sub

    <Fact>
    Public Sub VistaOutlinesTheBodyWithIconsAndUniqueIdsAndRebuildsIt()
        Dim f = Preview(Page)
        ' The lone <h1> has no children, so it is not a root; the <div> keeps its own id.
        Assert.Equal("<TABLE>1(<TR>4(<TD>3()))<DIV>2(<H1>24()<P>18(<B>8())<SPAN>2())", Outline(Body(f)))
        Assert.Equal("propio", Body(f).Nodes(1).Tag)
        Dim nodes = Descendants(Body(f))
        ' A tag appearing twice would shrink the distinct count, so this checks that every node's
        ' id is unique.
        Assert.Equal(nodes.Count, nodes.Select(Function(n) n.Tag).Distinct().Count())
        ' Each node's tag is an element id in the loaded page whose tag name matches the node's
        ' text.
        Assert.All(nodes, Sub(n) Assert.Equal(n.Text, "<" & f.WebBrowser1.Document.GetElementById(n.Tag).TagName & ">"))
        f.ToolStripButton3.PerformClick()
        Pump(500)
        ' Running Vista a second time rebuilds the tree with the same number of nodes, rather than
        ' adding to the old ones.
        Assert.True(WaitUntil(Function() Descendants(Body(f)).Count = nodes.Count))
        Close(f)
    End Sub

    <Fact>
    Public Sub ClickingATreeNodeShowsItsElementTheDocumentOrTheBodyInTheGrid()
        Dim f = Preview(Page)
        Dim td = Descendants(Body(f)).Single(Function(n) n.Text = "<TD>")
        ClickAt(f.TreeView1, New Point(td.Bounds.X + td.Bounds.Width \ 2, td.Bounds.Y + td.Bounds.Height \ 2))
        Assert.Equal(td.Tag, DirectCast(f.PropertyGrid1.SelectedObject, HtmlElement).Id)
        Dim doc = f.TreeView1.Nodes(0)
        ' Clicking 10 pixels into the root node's row is enough to select it.
        ClickAt(f.TreeView1, New Point(doc.Bounds.X + 10, doc.Bounds.Y + doc.Bounds.Height \ 2))
        Assert.IsType(Of HtmlDocument)(f.PropertyGrid1.SelectedObject)
        ClickAt(f.TreeView1, New Point(Body(f).Bounds.X + 10, Body(f).Bounds.Y + Body(f).Bounds.Height \ 2))
        Assert.Equal("BODY", DirectCast(f.PropertyGrid1.SelectedObject, HtmlElement).TagName)
        Close(f)
    End Sub

    <Fact>
    Public Sub ClickingInThePreviewSelectsTheElementThereAndItsTreeNode()
        Dim f = Preview(Page)
        Dim p As New Point(30, 63)
        Dim expected = f.WebBrowser1.Document.GetElementFromPoint(p)
        ' The point must land on an element inside the body, otherwise the ids compared below
        ' would not show that a particular element was picked.
        Assert.NotEqual("BODY", expected.TagName)
        ClickAt(f.WebBrowser1, p)
        Assert.Equal(expected.Id, DirectCast(f.PropertyGrid1.SelectedObject, HtmlElement).Id)
        Assert.Equal(expected.Id, f.TreeView1.SelectedNode.Tag)
        Close(f)
    End Sub

    <Fact>
    Public Sub ABrowserErrorPageOrTitleIsReplacedByTheFallbackPageOnce()
        ' One page triggers the fallback through its body text and the other through its title.
        For Each html In {"<html><body><p>Navegación cancelada</p></body></html>",
                          "<html><head><title>Activación de Servicios</title></head><body><p>x</p></body></html>"}
            Dim f = Preview(html)
            Assert.True(WaitUntil(Function() f.WebBrowser1.DocumentText.Contains("Vista previa no disponible")))
            Pump(300)
            Dim loads = 0
            AddHandler f.WebBrowser1.DocumentCompleted, Sub(s, e) loads += 1
            Pump(500)
            ' No DocumentCompleted event within 500 ms after the fallback page shows that it is
            ' loaded once and not replaced again.
            Assert.Equal(0, loads)
            Close(f)
        Next
    End Sub
End Class
