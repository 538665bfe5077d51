' The tests stay in one class: Mono's Windows Forms hangs when forms run on two threads at once.
Public Class InputFormTests
    ''' <summary>
    ''' Showing the form creates its handle and controls before events are raised; each caller must
    ''' close or dispose it.
    ''' </summary>
    Private Shared Function ShownForm() As inputform
        Dim form As New inputform()
        form.Show()
        Return form
    End Function

    ' Raises an event through the control's protected On method, so the form's Handles clauses run.
    Private Shared Sub Raise(ByVal target As Control, ByVal name As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {e})
    End Sub

    ' Runs action while a timer closes the first form that opens meanwhile, and returns that form.
    Private Shared Function CloseNextForm(ByVal action As Action) As Form
        ' This snapshot lets any form missing from it count as one opened during action.
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Dim opened As Form = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   ' A Windows Forms timer ticks only while messages are pumped,
                                   ' so this finds a form only if action runs a message loop, such
                                   ' as a modal dialog; otherwise opened stays Nothing.
                                   opened = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) Not before.Contains(f))
                                   If opened IsNot Nothing Then
                                       ' Stopping first keeps a later tick from closing another
                                       ' form.
                                       timer.Stop()
                                       opened.Close()
                                   End If
                               End Sub
        timer.Start()
        action()
        timer.Dispose()
        Return opened
    End Function

    <Fact>
    Public Sub EntryPointOpensInputForm()
        ' Passing Nothing as the argument array suits an entry point with no parameters.
        Dim opened = CloseNextForm(Sub() GetType(inputform).Assembly.EntryPoint.Invoke(Nothing, Nothing))
        Assert.IsType(Of inputform)(opened)
    End Sub

    <Fact>
    Public Sub EnterSavesCountAndCloses()
        ' Deleting first makes the assertion read a file written by this test, not an old one.
        File.Delete("time.txt")
        Dim form = ShownForm()
        form.Controls("input").Text = "7"
        Raise(form.Controls("input"), "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.Equal("7", File.ReadAllText("time.txt").Trim())
        ' Closing a modelessly shown form disposes it, so this confirms the Enter handler closed
        ' it.
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub EnterRefusesEmptyOutOfRangeAndNonNumeric()
        Dim form = ShownForm()
        Dim box = form.Controls("input")
        For Each entry In {"", "11", "."}
            File.Delete("time.txt")
            box.Text = entry
            ' The refusal is expected to open a form captioned "Error"; closing it lets Raise
            ' return.
            Dim shown = CloseNextForm(Sub() Raise(box, "OnKeyDown", New KeyEventArgs(Keys.Enter)))
            Assert.Equal("Error", shown.Text)
            Assert.False(File.Exists("time.txt"))
            Assert.Equal("", box.Text)
        Next
        form.Close()
    End Sub

    <Fact>
    Public Sub EditingRules()
        Dim form = ShownForm()
        Dim box = form.Controls("input")
        ' ChrW(8) is Backspace; only "a" should be rejected, so digits, the dot and Backspace pass
        ' through.
        For Each key In {"a"c, "5"c, "."c, ChrW(8)}
            Dim e As New KeyPressEventArgs(key)
            Raise(box, "OnKeyPress", e)
            Assert.Equal(key = "a"c, e.Handled)
        Next
        box.Text = "5"
        Raise(box, "OnClick", EventArgs.Empty)
        Assert.Equal("", box.Text)
        box.Text = "0"
        ' The text was "0" before the key, and the box is still expected to end up empty.
        Raise(box, "OnKeyDown", New KeyEventArgs(Keys.D5))
        Assert.Equal("", box.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub MoveMyFormPlacesForm()
        Dim form = ShownForm()
        form.MoveMyForm()
        Assert.Equal(New Point(241, 201), form.DesktopBounds.Location)
        form.Close()
    End Sub
End Class
