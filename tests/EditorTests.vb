''' <summary>The editor's jobs through Form1 as the program joins it.</summary>
Public Class EditorTests

    <Fact>
    Public Sub EditMirrorsTheTextAndBlanksThePreview()
        Dim f = OpenMain()
        ' Clicking ToolStripButton3 loads the preview, which starts out on the untitled-document
        ' page, so its text is the baseline that the edit below has to replace.
        f.ToolStripButton3.PerformClick()
        Assert.True(WaitUntil(Function() f.WebBrowser1.DocumentText.Contains("Documento sin título")))
        f.FastColoredTextBox1.Text = "<p>uno</p>"
        ' Asserted with no Pump in between, so the copy into RichTextBox2 has to happen in the
        ' editor's own change handling rather than later on the message loop.
        Assert.Equal("<p>uno</p>", f.RichTextBox2.Text)
        ' The untitled-document text leaving the preview shows that an edit clears the page and
        ' does not leave the old preview on screen.
        Assert.True(WaitUntil(Function() Not f.WebBrowser1.DocumentText.Contains("Documento sin título")))
        Close(f)
    End Sub

    <Fact>
    Public Sub OpenReadsTheFileIntoTheSelectedTabsEditorAndCancelKeepsTheText()
        Dim f = OpenMain()
        ' GetTempFileName creates both files empty, and they are filled before any dialog is
        ' answered.
        Dim html = Path.GetTempFileName(), css = Path.GetTempFileName()
        File.WriteAllText(html, "<h1>abierto</h1>")
        File.WriteAllText(css, "p { color: red; }")
        ' The answer is set up before the click because the open dialog is modal and PerformClick
        ' does not return until it closes; the WhenShown timer keeps ticking inside the dialog's
        ' loop and fills in the path.
        AnswerDialog("Abrir Archivo", html)
        f.AbrirToolStripMenuItem.PerformClick()
        Assert.Equal("<h1>abierto</h1>", f.FastColoredTextBox1.Text)
        ' Cancelling must leave the editor exactly as the previous open left it.
        AnswerDialog("Abrir Archivo", Nothing)
        f.AbrirToolStripMenuItem.PerformClick()
        Assert.Equal("<h1>abierto</h1>", f.FastColoredTextBox1.Text)

        f.TabControl1.SelectedTab = f.TabPage2
        ' The pump lets the tab change take effect before Abrir runs, because the file goes to
        ' whichever tab is selected at that moment.
        Pump(200)
        AnswerDialog("Abrir Archivo", css)
        f.AbrirToolStripMenuItem.PerformClick()
        Assert.Equal("p { color: red; }", f.FastColoredTextBox2.Text)
        ' The HTML editor still has its earlier text, so opening the CSS file touched only the
        ' second editor.
        Assert.Equal("<h1>abierto</h1>", f.FastColoredTextBox1.Text)
        Close(f)
    End Sub

    <Fact>
    Public Sub SaveAsWritesTheSelectedTabsEditorCancelWritesNothingAndAFailureIsReported()
        Dim f = OpenMain()
        ' A new GUID-named directory means the file count below can only see files written by this
        ' test.
        Dim dir = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
        f.FastColoredTextBox1.Text = "<p>guardado</p>"
        AnswerDialog("Guardar Como", Path.Combine(dir, "pagina.html"))
        f.GuardarComoToolStripMenuItem.PerformClick()
        Assert.Equal("<p>guardado</p>", File.ReadAllText(Path.Combine(dir, "pagina.html")))
        ' The message watcher is set up before the cancel and keeps polling until a box appears,
        ' so warned() staying false shows that cancelling shows no message.
        Dim warned = AnswerMessage("Guardar Como")
        AnswerDialog("Guardar Como", Nothing)
        f.GuardarComoToolStripMenuItem.PerformClick()
        ' Only pagina.html is there, so the cancelled Save As wrote nothing.
        Assert.Single(Directory.GetFiles(dir))
        Assert.False(warned())
        ' /sys takes no new files, not even from root.
        AnswerDialog("Guardar Como", "/sys/pagina.html")
        f.GuardarComoToolStripMenuItem.PerformClick()
        Assert.True(warned())

        f.TabControl1.SelectedTab = f.TabPage2
        Pump(200)
        AnswerDialog("Guardar Como", Path.Combine(dir, "estilo.css"))
        f.GuardarComoToolStripMenuItem.PerformClick()
        ' The CSS editor's text is compared as it stands, whatever it holds at startup.
        Assert.Equal(f.FastColoredTextBox2.Text, File.ReadAllText(Path.Combine(dir, "estilo.css")))
        Close(f)
    End Sub

    <Fact>
    Public Sub NuevoOpensAnotherWindowWithItsOwnText()
        Dim f = OpenMain()
        ' The forms open before the click are recorded so that Except can pick out the single new
        ' Form1.
        Dim before = Application.OpenForms.OfType(Of Dorvevan.Form1)().ToList()
        f.NuevoToolStripMenuItem.PerformClick()
        Pump(300)
        Dim other = Application.OpenForms.OfType(Of Dorvevan.Form1)().Except(before).Single()
        other.FastColoredTextBox1.Text = "<p>otra</p>"
        Assert.True(other.Visible)
        ' The new window gets its own editor, so text typed into it does not appear in the first
        ' window.
        Assert.NotEqual(other.FastColoredTextBox1.Text, f.FastColoredTextBox1.Text)
        Close(other, f)
    End Sub

    <Fact>
    Public Sub LimpiarEmptiesOnlyTheSelectedTabsEditor()
        Dim f = OpenMain()
        f.TabControl1.SelectedTab = f.TabPage2
        Pump(200)
        f.ToolStripButton1.PerformClick()
        Assert.Equal("", f.FastColoredTextBox2.Text)
        ' The HTML editor starts with text, so a non-empty value here shows that Limpiar left it
        ' alone.
        Assert.NotEqual("", f.FastColoredTextBox1.Text)
        Close(f)
    End Sub

    <Fact>
    Public Sub TitleFollowsTheDocumentNameFromTheStart()
        Dim f = OpenMain()
        ' The untitled name is already in the title straight after loading, before anything is
        ' typed into the name box.
        Assert.Equal("Creative web design - Documento sin título", f.Text)
        f.ToolStripTextBox2.Text = "portada"
        ' The title follows ToolStripTextBox2 as soon as its text changes, with no pump in
        ' between.
        Assert.Equal("Creative web design - portada", f.Text)
        Close(f)
    End Sub

    <Fact>
    Public Sub NormalShowsTheEditorAndVistaThePreviewOfTheHtml()
        Dim f = OpenMain()
        f.ToolStripButton2.PerformClick()
        ' Child index 0 is the front of the z-order, so after ToolStripButton2 Panel1 is the
        ' control covering TabPage1.
        Assert.Equal(0, f.TabPage1.Controls.GetChildIndex(f.Panel1))
        f.FastColoredTextBox1.Text = "<html><body><p>vista previa</p></body></html>"
        f.ToolStripButton3.PerformClick()
        ' After ToolStripButton3 the SplitContainer1 holding the preview is in front, and the page
        ' is then loaded from the editor's HTML.
        Assert.Equal(0, f.TabPage1.Controls.GetChildIndex(f.SplitContainer1))
        Assert.True(WaitUntil(Function() f.WebBrowser1.DocumentText.Contains("vista previa")))
        Close(f)
    End Sub

    <Fact>
    Public Sub TabHeadersAreDrawnWithTheirTextSelectedInBlack()
        Dim f = OpenMain()
        Dim bmp As New Bitmap(f.TabControl1.Width, f.TabControl1.Height)
        f.TabControl1.DrawToBitmap(bmp, New Rectangle(Point.Empty, bmp.Size))
        ' The lambda counts the pixels in a rectangle whose red channel is below the limit, which
        ' serves as a measure of dark text.
        Dim dark = Function(r As Rectangle, limit As Integer) Enumerable.Range(r.Left, r.Width).Sum(
            Function(x) Enumerable.Range(r.Top, r.Height).Count(Function(y) bmp.GetPixel(x, y).R < limit))
        ' The selected first tab has near-black text (red below 40), while the second tab has none
        ' that dark but still has grey text below 140.
        Assert.True(dark(f.TabControl1.GetTabRect(0), 40) > 0)
        Assert.Equal(0, dark(f.TabControl1.GetTabRect(1), 40))
        Assert.True(dark(f.TabControl1.GetTabRect(1), 140) > 0)
        Close(f)
    End Sub

    <Fact>
    Public Sub EditorMenuOnRightClickAndItsShortcutsActOnTheHtmlEditor()
        Dim f = OpenMain()
        f.ToolStripButton2.PerformClick()
        f.FastColoredTextBox1.Text = "<p>uno</p>" & vbCrLf
        ' The pump lets the editor lay out its text before real mouse input arrives.
        Pump(200)
        ' xdotool button 3 is a right click inside the editor, which should open
        ' ContextMenuStrip1.
        Xdo(At(f.FastColoredTextBox1, 40, 200) & " click 3")
        Assert.True(WaitUntil(Function() f.ContextMenuStrip1.Visible))
        ' Escape closes the menu, and the two left clicks give the editor keyboard focus so the
        ' keys that follow go to it.
        Xdo("key Escape sleep 0.3" & At(f.FastColoredTextBox1, 40, 200) & " click 1 sleep 0.3 click 1")
        Pump(300)
        Xdo("key ctrl+a")
        Assert.True(WaitUntil(Function() f.FastColoredTextBox1.SelectedText = f.FastColoredTextBox1.Text))
        ' The test expects ctrl+b to empty the whole editor; ctrl+a beforehand makes sure the
        ' selection covers all of the text.
        Xdo("key ctrl+b")
        Assert.True(WaitUntil(Function() f.FastColoredTextBox1.Text = ""))
        Close(f)
    End Sub

    <Fact>
    Public Sub MenuItemsOpenTheUpdatesPreferencesAndAboutWindows()
        Dim f = OpenMain()
        ' Each of the three items opens its own window, and a single pump afterwards lets all of
        ' them appear.
        f.DescargarActualizacionesToolStripMenuItem.PerformClick()
        f.ConfiguracionesToolStripMenuItem.PerformClick()
        f.AcercaDeToolStripMenuItem.PerformClick()
        Pump(200)
        Dim shown = Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible).ToList()
        Dim upd = shown.OfType(Of Dorvevan.actualizar)().Single()
        Assert.Contains("Versión actual: 1.0.2.0.3", All(Of Label)(upd).Select(Function(l) l.Text))
        Close(upd, shown.OfType(Of Dorvevan.preferencias)().Single(), shown.OfType(Of Dorvevan.Form2)().Single(), f)
    End Sub

    <Fact>
    Public Sub DraggingOnTheToolbarMovesButton3AndReordersTheMenuStrip()
        Dim f = OpenMain()
        Dim up = f.Button2.Top, down = f.Button4.Top
        ' The drag starts 10 pixels from the right end of ToolStrip1 and moves to Button2's
        ' height; the one-pixel nudge makes sure more than one move event arrives there.
        Xdo(At(f.ToolStrip1, f.ToolStrip1.Width - 10, 10) & " mousedown 1" & At(f, 100, up) & " sleep 0.3" & At(f, 101, up) & " sleep 0.3")
        ' At the upper height, Button3 lines up with Button2 and MenuStrip1 is moved to the front.
        Assert.True(WaitUntil(Function() f.Button3.Top = up AndAlso f.Controls.GetChildIndex(f.MenuStrip1) = 0))
        Xdo(At(f, 100, down) & " sleep 0.3" & At(f, 101, down) & " sleep 0.3 mouseup 1")
        ' Releasing at Button4's height puts Button3 there and sends MenuStrip1 to the back of the
        ' z-order.
        Assert.True(WaitUntil(Function() f.Button3.Top = down AndAlso f.Controls.GetChildIndex(f.MenuStrip1) = f.Controls.Count - 1))
        Close(f)
    End Sub

    <Fact>
    Public Sub ClosingReleasesBrowserEditorTreeAndGridAndClosesTheSplash()
        Dim f = OpenMain()
        ' This is the default instance from My.Forms, the same splash that the program itself
        ' would show.
        Dim splash = Dorvevan.My.MyProject.Forms.splash
        splash.Show()
        f.Close()
        Pump(100)
        ' Closing the main form must dispose the browser, editor, tree and grid, not merely hide
        ' them.
        Assert.True(f.WebBrowser1.IsDisposed AndAlso f.FastColoredTextBox1.IsDisposed AndAlso f.TreeView1.IsDisposed AndAlso f.PropertyGrid1.IsDisposed)
        Assert.False(splash.Visible)
    End Sub
End Class
