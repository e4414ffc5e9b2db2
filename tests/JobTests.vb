' Drives the real window. Under Mono a message box or save dialog is a form in
' Application.OpenForms, so a timer started before the click answers it.
Public Class JobTests
    Implements IDisposable

    Private ReadOnly Form As New autoSpotGUI()

    Public Sub New()
        ' Button.PerformClick raises Click only when the button can be selected, which needs a
        ' shown form, so every Generate call depends on this Show.
        Form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
    End Sub

    Private Function Box(name As String) As TextBox
        ' Only direct children of the form are searched by name, and a control that is not a
        ' TextBox makes the cast throw.
        Return CType(Form.Controls(name), TextBox)
    End Function

    Private Function Lines() As String()
        ' Dropping empty entries means an empty box gives zero lines and a trailing line break
        ' adds none.
        Return Box("outCodeBox").Text.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>
    ''' Colour, texture and fuzz are fixed at 5, 2 and 1, so the tests' expected fields depend on
    ''' those values.
    ''' </summary>
    Private Sub Generate(totNum As String, minSize As String, maxSize As String, balls As String)
        Box("totNumBox").Text = totNum
        Box("colorTextBox").Text = "5"
        Box("minSizeBox").Text = minSize
        Box("maxSizeBox").Text = maxSize
        Box("textureBox").Text = "2"
        Box("fuzzBox").Text = "1"
        Box("ballNumsBox").Text = balls
        CType(Form.Controls("goButton"), Button).PerformClick()
    End Sub

    Private Shared Function Menu(window As Form, main As Integer, item As Integer) As ToolStripItem
        ' Both indexes are zero-based: (0, 0) is the first item under the first top-level menu.
        Return CType(window.MainMenuStrip.Items(main), ToolStripMenuItem).DropDownItems(item)
    End Function

    Private Shared Sub AllControls(parent As Control, found As List(Of Control))
        ' The walk is depth-first, so combo boxes nested inside the save dialog's panels are
        ' reached too.
        For Each child As Control In parent.Controls
            found.Add(child)
            AllControls(child, found)
        Next
    End Sub

    ' Clicks after the timer's tick returns, so that a dialog the click opens finds the timer free.
    Private Shared Sub Click(dialog As Form, button As IButtonControl)
        dialog.BeginInvoke(New Action(AddressOf button.PerformClick))
    End Sub

    ' Runs act, answering each dialog that opens: a message box is noted and accepted; the save
    ' dialog notes its combo boxes' texts, types savePath as the file name, then saves or cancels.
    Private Shared Function Answer(act As Action, Optional savePath As String = Nothing, Optional save As Boolean = True) As List(Of String)
        ' seen keeps the answers in the order the dialogs were met; answered stops a dialog that
        ' is still open on a later tick from being noted twice.
        Dim seen As New List(Of String), answered As New HashSet(Of Form)
        ' A Windows Forms timer ticks on the UI thread, so it can fire only while act is blocked
        ' inside a modal dialog's message loop.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                ' The open forms are copied first, so forms that open or close during the loop
                ' cannot change the collection being enumerated.
                For Each dialog As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                    ' HashSet.Add returns False for a form already answered, which skips it.
                    If TypeOf dialog Is autoSpotGUI OrElse Not dialog.Visible OrElse Not answered.Add(dialog) Then Continue For
                    ' Only a message box form has the private msgbox_text field, so its presence
                    ' tells a message box from the save dialog.
                    Dim text = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    If text IsNot Nothing Then
                        seen.Add(text.GetValue(dialog))
                        Click(dialog, dialog.AcceptButton)
                        Continue For
                    End If
                    Dim found As New List(Of Control)
                    AllControls(dialog, found)
                    Dim combos = found.OfType(Of ComboBox)().ToList()
                    ' The combo texts are joined with "|" so a test can split them back into the
                    ' filter and the file name.
                    seen.Add(String.Join("|", combos.Select(Function(c) c.Text)))
                    ' First throws unless some combo box shows the default name spots.txt.
                    combos.First(Function(c) c.Text = "spots.txt").Text = savePath
                    Click(dialog, If(save, dialog.AcceptButton, dialog.CancelButton))
                Next
            End Sub
        timer.Start()
        Try
            act()
        Finally
            ' Disposing stops the timer, so it cannot answer dialogs opened by a later test.
            timer.Dispose()
        End Try
        Return seen
    End Function

    ' Starts the program through its own entry point; onOpen gets its window. Returns True when
    ' the window was still open a tick later, after which it is closed so that the run ends.
    Private Function RunProgram(onOpen As Action(Of autoSpotGUI)) As Boolean
        Dim ticks = 0
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                ' The test's own Form is excluded, so only the window that the entry point creates
                ' is counted.
                Dim window = Application.OpenForms.OfType(Of autoSpotGUI)().FirstOrDefault(Function(w) w IsNot Form)
                If window Is Nothing Then Return
                ticks += 1
                ' The first tick hands the window to onOpen; a window still open on a later tick
                ' is closed, which makes ticks 2.
                If ticks = 1 Then onOpen(window) Else window.Close()
            End Sub
        timer.Start()
        ' Invoke returns only when the entry point does, and ticks can arrive only while it pumps
        ' messages on this thread.
        GetType(autoSpotGUI).Assembly.EntryPoint.Invoke(Nothing, Nothing)
        timer.Dispose()
        ' If onOpen closes the window itself, ticks stays at 1 and the result is False.
        Return ticks > 1
    End Function

    <Fact> Public Sub StartOpensTheEmptyWindowWithItsIcon()
        Dim title As String = Nothing, icon As Drawing.Bitmap = Nothing, texts As New List(Of String)
        Dim stayedOpen = RunProgram(
            Sub(window)
                title = window.Text
                icon = window.Icon.ToBitmap()
                texts.AddRange(window.Controls.OfType(Of TextBox)().Select(Function(b) b.Text))
                window.Close()
            End Sub)
        ' False shows that the window closed when onOpen closed it, with no later tick finding it
        ' still open.
        Assert.False(stayedOpen)
        Assert.Equal("Brariria Bytes' Spot Generator v 1.2", title)
        ' The placeholder icon is blank: 16 by 16 and wholly transparent.
        Assert.Equal(New Drawing.Size(16, 16), icon.Size)
        Assert.Equal(0, icon.GetPixel(8, 8).A)
        ' The window holds eight text boxes, all of them empty at start.
        Assert.Equal(8, texts.Count)
        Assert.All(texts, Sub(t) Assert.Equal("", t))
    End Sub

    <Fact> Public Sub ExitClosesTheWindowAndEndsTheProgram()
        Assert.False(RunProgram(Sub(window) Menu(window, 0, 1).PerformClick()))
    End Sub

    <Fact> Public Sub GenerateWritesEachBallsLinesAndTheFixedLineOncePerClick()
        ' An empty list means valid input opened no message box.
        Assert.Empty(Answer(Sub() Generate("3", "4", "8", "10 12")))
        ' Fields are separated by a comma followed by three spaces.
        Dim fields = Lines().Select(Function(line) line.Split({",   "}, StringSplitOptions.None)).ToArray()
        ' Balls "10 12" with a total of 3 give seven rows: rows 0 to 2 start with 10 and rows 3 to
        ' 6 with 12.
        Assert.Equal(7, fields.Length)
        For row = 0 To 6
            Dim f = fields(row)
            Assert.Equal(If(row < 3, "10", "12"), f(0))
            ' Sizes stay within 4 to 7 although the maximum is 8, so the upper size is never
            ' reached.
            Assert.InRange(CInt(f(1)), 4, 7)
            For Each coordinate In {f(2), f(3), f(4)}
                ' The bound 0.99999999 keeps each coordinate at or above -1 and below 1.
                Assert.InRange(CDbl(coordinate), -1.0, 0.99999999)
            Next
            ' Exactly seven fixed fields follow, so every line has twelve fields.
            Assert.Equal({"5", "-1", "1", "-1", "-1", "2", "0"}, f.Skip(5))
        Next
        ' String.Join with start 2 and count 3 rejoins the fifth row's coordinates, which must
        ' match exactly on every run.
        Assert.Equal("-0.305198913377564,   0.432298845232845,   -0.80619885960912", String.Join(",   ", fields(4), 2, 3))

        Generate("3", "4", "8", "10 12")
        ' A second click still gives seven lines, so the output is replaced rather than appended.
        Assert.Equal(7, Lines().Length)
    End Sub

    <Fact> Public Sub LettersInANumberFieldShowTheMessageAndWriteNoLines()
        ' A click before leaves values that a failed read must not reuse.
        Generate("2", "4", "8", "10")
        Dim seen = Answer(Sub() Generate("three", "4", "8", "10"))
        Assert.StartsWith("Please make sure you have entered numbers", Assert.Single(seen))
        ' The earlier run's lines are gone, so a failed read clears the output.
        Assert.Empty(Lines())
    End Sub

    <Fact> Public Sub MinSizeAboveMaxSizeShowsTheMessage()
        Dim seen = Answer(Sub() Generate("2", "9", "8", "10"))
        ' Several message boxes are allowed, but each must carry the size message.
        Assert.NotEmpty(seen)
        Assert.All(seen, Sub(message) Assert.StartsWith("Please make sure the minimum paintball size is", message))
        Assert.Empty(Lines())
    End Sub

    <Fact> Public Sub EqualSizesGiveThatSizeAndNonNumberEntriesAreSkipped()
        Generate("4", "6", "6", "abc 11")
        ' Sizes 6 and 6 give size 6, and "abc" is skipped, so only ball 11 gives rows: four plus
        ' one makes five.
        Assert.Equal(5, Lines().Length)
        Assert.All(Lines(), Sub(line) Assert.StartsWith("11,   6,   ", line))
    End Sub

    <Fact> Public Sub ResetEmptiesEveryField()
        Generate("2", "4", "8", "10")
        CType(Form.Controls("resetButt"), Button).PerformClick()
        Assert.All(Form.Controls.OfType(Of TextBox)(), Sub(b) Assert.Equal("", b.Text))
    End Sub

    <Fact> Public Sub SaveReplacesTheChosenFileWithTheOutput()
        Dim path = IO.Path.GetTempFileName()
        ' The 5000 characters outrun the output, so a write that did not truncate would leave
        ' trailing x's and break the equality.
        File.WriteAllText(path, New String("x"c, 5000))
        Generate("2", "4", "8", "10")
        Dim seen = Answer(Sub() Menu(Form, 0, 0).PerformClick(), path)
        ' The first two combo texts are the file-type filter and the default file name.
        Assert.Equal({"Text Files (*.txt)", "spots.txt"}, seen(0).Split("|"c).Take(2))
        Assert.Equal(Box("outCodeBox").Text, File.ReadAllText(path))
        File.Delete(path)
    End Sub

    <Fact> Public Sub CancelInTheSaveDialogWritesNothing()
        ' A cancelled dialog keeps the file name spots.txt, so any write would land here.
        Dim path = IO.Path.GetFullPath("spots.txt")
        ' Deleting first means the file's absence afterwards can only come from the cancel.
        File.Delete(path)
        Generate("2", "4", "8", "10")
        ' Single shows that only the save dialog opened and no message box followed the cancel.
        Assert.Single(Answer(Sub() Menu(Form, 0, 0).PerformClick(), path, save:=False))
        Assert.False(File.Exists(path))
    End Sub

    <Fact> Public Sub ContactInfoShowsTheContactMessage()
        ' Menu 1, item 0 is the first item of the second top-level menu.
        Assert.StartsWith("You can reach me at -", Assert.Single(Answer(Sub() Menu(Form, 1, 0).PerformClick())))
    End Sub

    <Fact> Public Sub CreditsShowsTheCreditsMessage()
        Assert.StartsWith("My thanks go out to:", Assert.Single(Answer(Sub() Menu(Form, 1, 1).PerformClick())))
    End Sub

End Class
