<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives Dorvevan's forms as a user would: the message loop is pumped while waiting, modal file
''' dialogs are answered from a timer that ticks inside their loop, and real mouse and key input
''' comes from xdotool on the same X display.
''' </summary>
Module Ui

    Function OpenMain() As Dorvevan.Form1
        Dim f As New Dorvevan.Form1()
        f.Show()
        Pump(300)
        ' The welcome window that Form1_Load shows would cover part of the form.
        Dorvevan.My.MyProject.Forms.welcome.Close()
        Return f
    End Function

    ''' <summary>Runs a real message loop for ms: unlike DoEvents it hands keys to ProcessCmdKey.</summary>
    Sub Pump(ByVal ms As Integer)
        Dim context As New ApplicationContext()
        Dim t As New Timer With {.Interval = ms}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               context.ExitThread()
                           End Sub
        t.Start()
        Application.Run(context)
        t.Dispose()
    End Sub

    Function WaitUntil(ByVal condition As Func(Of Boolean), Optional ByVal ms As Integer = 5000) As Boolean
        Dim until = DateTime.Now.AddMilliseconds(ms)
        Do Until condition()
            If DateTime.Now > until Then Return False
            Pump(20)
        Loop
        Return True
    End Function

    Function All(Of T As Control)(ByVal root As Control) As List(Of T)
        Dim found As New List(Of T)
        For Each c As Control In root.Controls
            If TypeOf c Is T Then found.Add(DirectCast(c, T))
            found.AddRange(All(Of T)(c))
        Next
        Return found
    End Function

    ''' <summary>Hands the next visible form titled title that fits to answer: a timer polls, as it keeps ticking inside modal loops.</summary>
    Private Sub WhenShown(ByVal title As String, ByVal fits As Func(Of Form, Boolean), ByVal answer As Action(Of Form))
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim shown = Application.OpenForms.Cast(Of Form)().ToList().FirstOrDefault(Function(x) x.Text = title AndAlso x.Visible AndAlso fits(x))
                               If shown Is Nothing Then Return
                               t.Stop()
                               answer(shown)
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Answers the next file dialog titled title: types path and accepts, or cancels when path is Nothing.</summary>
    Sub AnswerDialog(ByVal title As String, ByVal path As String)
        WhenShown(title, Function(x) True,
                  Sub(dlg)
                      Dim buttons = All(Of Button)(dlg)
                      If path Is Nothing Then
                          buttons.First(Function(b) b.Text = "Cancel").PerformClick()
                      Else
                          All(Of ComboBox)(dlg).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                          buttons.First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
                      End If
                  End Sub)
    End Sub

    ''' <summary>Accepts the next message box titled title; the result tells whether one came.</summary>
    Function AnswerMessage(ByVal title As String) As Func(Of Boolean)
        Dim answered = False
        WhenShown(title, Function(x) Not All(Of ComboBox)(x).Any(),
                  Sub(box)
                      answered = True
                      All(Of Button)(box).First(Function(b) b.Text = "OK").PerformClick()
                  End Sub)
        Return Function() answered
    End Function

    ''' <summary>Runs xdotool with args while the message loop keeps running; returns its output.</summary>
    Function Xdo(ByVal args As String) As String
        Dim p = Process.Start(New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim output = p.StandardOutput.ReadToEndAsync()
        WaitUntil(Function() p.HasExited, 10000)
        Return output.Result
    End Function

    Function At(ByVal c As Control, ByVal x As Integer, ByVal y As Integer) As String
        Dim p = c.PointToScreen(New Point(x, y))
        Return " mousemove " & p.X & " " & p.Y
    End Function

    Sub Close(ByVal ParamArray forms As Form())
        For Each f In forms
            f.Close()
            f.Dispose()
        Next
        Pump(100)
    End Sub
End Module
