' Each test writes this script and its pictures into a folder of its own, makes that the working
' folder, and shows Form1's default instance, whose Load starts the script as the program does.
Public Class PeldavexTests

    ''' <summary>
    ''' Four stories, each opened by %title with its name and closed by %end, with one argument per
    ''' line after each directive; the first title is the contents page, and the others test
    ''' placing, waiting, animating, wiping, pausing at %next and clearing the page with a second
    ''' %basepic.
    ''' </summary>
    Private Const TestScript As String =
        "%title" & vbLf & "＊もくじ＊" & vbLf & "%basepic" & vbLf & "cover.png" & vbLf & "%end" & vbLf &
        "%title" & vbLf & "おはなし" & vbLf & "%basepic" & vbLf & "base.png" & vbLf &
        "%put" & vbLf & "20" & vbLf & "30" & vbLf & "cel.png" & vbLf & "%wait" & vbLf & "1" & vbLf &
        "%animation" & vbLf & "50" & vbLf & "60" & vbLf & "cel.png" & vbLf & "7" & vbLf &
        "%wiperight" & vbLf & "100" & vbLf & "0" & vbLf & "cel.png" & vbLf &
        "%wipeleft" & vbLf & "200" & vbLf & "0" & vbLf & "cel.png" & vbLf & "%end" & vbLf &
        "%title" & vbLf & "つぎ" & vbLf & "%basepic" & vbLf & "base.png" & vbLf &
        "%put" & vbLf & "0" & vbLf & "0" & vbLf & "cel.png" & vbLf & "%next" & vbLf &
        "%put" & vbLf & "10" & vbLf & "10" & vbLf & "cel.png" & vbLf & "%end" & vbLf &
        "%title" & vbLf & "めくり" & vbLf & "%basepic" & vbLf & "base.png" & vbLf &
        "%put" & vbLf & "0" & vbLf & "0" & vbLf & "cel.png" & vbLf &
        "%animation" & vbLf & "40" & vbLf & "40" & vbLf & "cel.png" & vbLf & "5" & vbLf &
        "%basepic" & vbLf & "base.png" & vbLf & "%put" & vbLf & "5" & vbLf & "5" & vbLf & "cel.png" & vbLf & "%end" & vbLf

    ' Runs the body on a thread of its own, which gets a Form1 default instance of its own; a story
    ' that never finishes fails the test instead of hanging the run.
    Private Shared Sub WithForm(body As Action(Of Form1))
        ' An exception on the worker is kept here and rethrown after Join, so a failed assertion
        ' inside the body fails the test on the test thread.
        Dim failure As Exception = Nothing
        Dim worker As New Thread(
            Sub()
                Try
                    ' A random folder per test keeps one test's script and pictures from being
                    ' read by another.
                    Directory.SetCurrentDirectory(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName)
                    File.WriteAllText("ktScript.kts", TestScript)
                    ' Sizes are checked later: cover.png's 40×50 after start, base.png's 400×500
                    ' after a story's %basepic.
                    For Each picture In {("cover.png", 40, 50), ("base.png", 400, 500), ("cel.png", 100, 50)}
                        Using b As New Bitmap(picture.Item2, picture.Item3), g = Graphics.FromImage(b)
                            g.Clear(Color.Teal)
                            b.Save(picture.Item1)
                        End Using
                    Next
                    Dim form = ktView.My.MyProject.Forms.Form1
                    form.Show()
                    body(form)
                    form.Dispose()
                Catch ex As Exception
                    failure = ex
                End Try
            End Sub)
        ' As a background thread, a worker still stuck after the Join timeout does not keep the
        ' test process alive.
        worker.IsBackground = True
        worker.Start()
        Assert.True(worker.Join(TimeSpan.FromSeconds(30)), "the story did not finish")
        ' Wrapping keeps the original exception and its stack as InnerException.
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    <Fact>
    Public Sub StartListsEveryTitleAndPlaysTheContents()
        WithForm(
            Sub(form)
                ' The expected list shows the contents title twice, followed by the other titles
                ' in script order.
                Assert.Equal({"＊もくじ＊", "＊もくじ＊", "おはなし", "つぎ", "めくり"}, form.ComboBox1.Items.Cast(Of String)())
                Assert.Equal("【＊もくじ＊】", form.Label1.Text)
                Assert.Equal(New Size(40, 50), form.picBase.Image.Size)
            End Sub)
    End Sub

    <Fact>
    Public Sub PickingAStoryPlaysItToItsEnd()
        WithForm(
            Sub(form)
                ' Index 2 is "おはなし"; the assertions after it expect the story to have played
                ' before this assignment returns.
                form.ComboBox1.SelectedIndex = 2
                Assert.Equal("【おはなし】", form.Label1.Text)
                Assert.Equal(New Size(400, 500), form.picBase.Image.Size)
                ' %put 20 30 places the first cel at that offset from picBase's corner.
                Assert.Equal(New Point(form.picBase.Left + 20, form.picBase.Top + 30), Cel(1).Location)
                Assert.True(Cel(1).Visible)
                Assert.True(form.Timer1.Enabled)
                ' The %animation argument 7 is expected to set a 70 ms timer interval.
                Assert.Equal(70, form.Timer1.Interval)
                ' The animated cel is the second one placed in the story.
                Assert.Same(Cel(2), Cel(AnimeCelNo))
                ' %wiperight slides in from the right until the left edge; %wipeleft from the left
                ' until the cel's right side reaches picBase's width.
                Assert.Equal(form.picBase.Top + 100, Cel(3).Top)
                ' The 0–9 range allows the wipe to stop up to nine pixels short of its edge.
                Assert.InRange(Cel(3).Left, 0, 9)
                Assert.Equal(form.picBase.Top + 200, Cel(4).Top)
                Assert.InRange(Cel(4).Right, form.picBase.Width - 9, form.picBase.Width)
                ' When the story ends, the list is expected to return to the contents entry.
                Assert.Equal(0, form.ComboBox1.SelectedIndex)
            End Sub)
    End Sub

    <Fact>
    Public Sub NextWaitsForTheButton()
        WithForm(
            Sub(form)
                Dim enabledWhilePaused, placedBeforeClick As Boolean
                ' This timer ticks on the worker's message loop while the story waits at %next, so
                ' it can read the paused state before clicking.
                Dim clicker As New Windows.Forms.Timer With {.Interval = 300}
                AddHandler clicker.Tick,
                    Sub()
                        clicker.Stop()
                        enabledWhilePaused = form.Button1.Enabled
                        placedBeforeClick = Cel(2).Image IsNot Nothing
                        form.Button1.PerformClick()
                    End Sub
                clicker.Start()
                ' The call returns only after the click lets the story run past %next.
                SearchManga("つぎ")
                Assert.True(enabledWhilePaused)
                Assert.False(placedBeforeClick)
                Assert.NotNull(Cel(2).Image)
                ' The button is expected to be disabled again once the story has ended.
                Assert.False(form.Button1.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub MissingTitlePlaysNothingAndBasepicClearsThePage()
        WithForm(
            Sub(form)
                ' The reference is kept so the next check can confirm that the same image is still
                ' shown.
                Dim contents = form.picBase.Image
                SearchManga("ないおはなし")
                Assert.Equal("【＊もくじ＊】", form.Label1.Text)
                Assert.Same(contents, form.picBase.Image)

                ' In "めくり", the second %basepic comes after a put and an animation, so these
                ' checks see only what the cleared page then holds.
                SearchManga("めくり")
                Assert.False(form.Timer1.Enabled)
                Assert.Equal(New Point(form.picBase.Left + 5, form.picBase.Top + 5), Cel(1).Location)
                Assert.Null(Cel(2).Image)
                ' A cel cleared by %basepic is expected to be parked at (1000, 0) with no image.
                Assert.Equal(New Point(1000, 0), Cel(2).Location)
            End Sub)
    End Sub

End Class
