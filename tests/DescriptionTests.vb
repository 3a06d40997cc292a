' Each test starts the program through My.Application and drives its windows from timers, as
' each window waits in its own message loop.
Public Class DescriptionTests

    ''' <summary>
    ''' Keeps the first exception thrown inside a timer callback. RunProgram rethrows it once the
    ''' message loop ends, so a failed assertion on the UI thread still fails the test.
    ''' </summary>
    Private Failure As Exception

    ' Runs the program and Job on its main window, DorraRio's default instance, then closes it.
    Private Sub RunProgram(ByVal Job As Action(Of Global.DorraRio.DorraRio))
        ' This is armed before Run starts the message loop, so Job runs only after the main window
        ' is visible. Closing the main window then ends Application.Run.
        WhenOpen(Of Global.DorraRio.DorraRio)(Sub(Main)
                                                  Job(Main)
                                                  Main.Close()
                                              End Sub)
        ' Blocks until the main form closes, pumping messages for every timer this test arms.
        Global.DorraRio.My.MyProject.Application.Run(New String() {})
        If Failure IsNot Nothing Then Throw Failure
    End Sub

    ' Runs Answer on the form of type T (titled Title, if given) once it shows. A failure, which
    ' the message loop would swallow, is kept for RunProgram and closes the form.
    Private Sub WhenOpen(Of T As Form)(ByVal Answer As Action(Of T), Optional ByVal Title As String = Nothing)
        ' Polls every 100 ms. After 50 ticks, about five seconds, it stops waiting and calls
        ' Answer with Nothing, so a window that never shows fails the test instead of hanging it.
        Dim Ticks = 0
        Dim Ticker As New Timer With {.Interval = 100}
        AddHandler Ticker.Tick,
            Sub()
                ' Visible skips forms that exist but are not shown. Title matters when T is Form,
                ' since every open window matches that type.
                Dim Opened = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(F) F.Visible AndAlso (Title Is Nothing OrElse F.Text = Title))
                Ticks += 1
                If Opened Is Nothing AndAlso Ticks < 50 Then Return
                ' Disposed before Answer runs, so a modal dialog opened inside Answer, whose loop
                ' keeps timers ticking, cannot re-enter this handler.
                Ticker.Dispose()
                Try
                    Answer(Opened)
                Catch ex As Exception
                    ' Closing the failed window unwinds its modal loop, letting control return so
                    ' the main window can close and RunProgram can report Failure.
                    If Failure Is Nothing Then Failure = ex
                    If Opened IsNot Nothing Then Opened.Close()
                End Try
            End Sub
        Ticker.Start()
    End Sub

    ' Chooses three parts and presses 部品詳細; Answer runs on the Description window.
    Private Sub Describe(ByVal Main As Global.DorraRio.DorraRio, ByVal Parts() As String, ByVal Answer As Action(Of Description))
        ' Assigning the part number as a string selects the matching entry loaded from Parts.txt.
        Main.Item1Name.SelectedItem = Parts(0)
        Main.Item2Name.SelectedItem = Parts(1)
        Main.Item3Name.SelectedItem = Parts(2)
        ' Armed before the click because ShowDialog blocks until Description closes. The timer
        ' fires inside that modal loop.
        WhenOpen(Answer)
        Main.DescButton.PerformClick()
    End Sub

    <Fact>
    Public Sub StartListsTheShippedPartsWithTheirFamilies()
        ' Reads Parts.txt independently to build the expected lists.
        Dim Fields = File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Parts.txt")).Select(Function(Line) Line.Split(vbTab)).ToArray()
        RunProgram(Sub(Main)
                       For Each ItemBox In {Main.Item1Name, Main.Item2Name, Main.Item3Name}
                           ' Each box lists the second field of every line, in file order.
                           Assert.Equal(Fields.Select(Function(Part) Part(1)), ItemBox.Items.Cast(Of String))
                       Next
                       ' ProdCode is a 1-based index into ProdName. Lines with families A, B, A
                       ' give codes 1, 2, 1 and ProdName {A, B}, which map back to A, B, A.
                       Assert.Equal(Fields.Select(Function(Part) Part(0)), Enumerable.Range(0, Fields.Length).Select(Function(Item) ProdName(ProdCode(Item) - 1)))
                   End Sub)
    End Sub

    <Fact>
    Public Sub DescribeShowsEachPartInLinesWithItsLink()
        ' Per part: its family name, a blank line, indented property lines, an empty Web Link line
        ' and a blank line, all joined by CRLF.
        Dim Expected = String.Join(vbCrLf, {
            "チップインダクタ", "", "    Itemname : SPL20-4R7", "    インダクタンス : 4.7uH", "    定格電流 : 450mA", "    サイズ : 2.0x1.25mm", "    Web Link : ", "",
            "積層セラミックコンデンサ", "", "    Itemname : SPC16-104", "    静電容量 : 0.1uF", "    定格電圧 : 50V", "    温度特性 : X7R", "    Web Link : ", "",
            "EMI除去フィルタ", "", "    Itemname : SPF31-102", "    インピーダンス : 1000Ω(100MHz)", "    定格電流 : 1A", "    Web Link : ", ""})
        RunProgram(Sub(Main) Describe(Main, {"SPL20-4R7", "SPC16-104", "SPF31-102"},
                       Sub(Desc)
                           Assert.Equal(Expected, Desc.DescLabel.Text)
                           Assert.True(Desc.lnkItem1.Visible AndAlso Desc.lnkItem2.Visible AndAlso Desc.lnkItem3.Visible)
                           Desc.DescClose.PerformClick()
                       End Sub))
    End Sub

    <Fact>
    Public Sub DescribeWithLButtonLeavesOutItem1()
        RunProgram(Sub(Main)
                       ' With LButton checked, the first part is left out, so the text starts at
                       ' the second part's family and the first link is hidden.
                       Main.LButton.Checked = True
                       Describe(Main, {"SPL20-4R7", "SPC16-104", "SPF31-102"},
                           Sub(Desc)
                               Assert.StartsWith("積層セラミックコンデンサ" & vbCrLf, Desc.DescLabel.Text)
                               Assert.DoesNotContain("SPL20-4R7", Desc.DescLabel.Text)
                               Assert.False(Desc.lnkItem1.Visible)
                               Desc.DescClose.PerformClick()
                           End Sub)
                   End Sub)
    End Sub

    <Fact>
    Public Sub SaveWritesTheTextLessTheWebLinkLinesAndCancelWritesNothing()
        ' Cancelled adds a second .txt to Saved, so both names are unique in the temp folder.
        ' Shown keeps the label text for the check after the program exits.
        Dim Saved = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".txt"), Cancelled = Saved & ".txt", Shown = ""
        RunProgram(Sub(Main) Describe(Main, {"SPL16-1R0", "SPC20-105", "SPF31-221"},
                       Sub(Desc)
                           Shown = Desc.DescLabel.Text
                           ' Each pass arms the dialog handler before pressing Save, because the
                           ' save dialog is modal. Cancel comes first, then the real save.
                           For Each Answer In {Cancelled, Saved}
                               ' Types the file's name into the save dialog, then cancels or saves.
                               WhenOpen(Of Form)(Sub(Dialog)
                                                     ' The editable combo box is the file-name field.
                                                     Dialog.Controls.OfType(Of ComboBox).First(Function(Box) Box.DropDownStyle = ComboBoxStyle.DropDown).Text = Answer
                                                     CType(If(Answer = Saved, Dialog.AcceptButton, Dialog.CancelButton), Button).PerformClick()
                                                 End Sub, "Save Description")
                               Desc.DescSave.PerformClick()
                           Next
                           Desc.DescClose.PerformClick()
                       End Sub))
        Assert.False(File.Exists(Cancelled))
        ' The file must equal the shown lines minus every Web Link line. Three parts drop three
        ' lines.
        Assert.Equal(Shown.Split({vbCrLf}, StringSplitOptions.None).Where(Function(Line) Line <> "    Web Link : "), File.ReadAllText(Saved).Split({vbCrLf}, StringSplitOptions.None))
    End Sub

    <Fact>
    Public Sub WebLinksStartTheirPartsPages()
        ' Debian's Mono 6.8 starts the address as a program found on PATH and never hands it to
        ' xdg-open; so a script named as each expected address, in a folder first on PATH, leaves
        ' a file beside itself when a click starts it.
        Dim Bin = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Dim Parts = {"SPL16-1R0", "SPC20-105", "SPF31-221"}
        ' Each path is Bin followed by the whole address. The three differ only after the last
        ' slash, so one CreateDirectory covers them all.
        Dim Scripts = Parts.Select(Function(Part) Bin & "/http://catalog.example/parts/detail?u=M&pn=" & Part).ToArray()
        Directory.CreateDirectory(Path.GetDirectoryName(Scripts(0)))
        For Each Script In Scripts
            ' $0 is the script's own path, so the marker is that path plus .opened.
            File.WriteAllText(Script, "#!/bin/sh" & vbLf & "touch ""$0.opened""" & vbLf)
        Next
        ' WaitForExit makes sure the scripts are executable before any click.
        Diagnostics.Process.Start("chmod", "-R +x " & Bin).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", Bin & ":" & Environment.GetEnvironmentVariable("PATH"))
        RunProgram(Sub(Main) Describe(Main, Parts,
                       Sub(Desc)
                           Dim Links = {Desc.lnkItem1, Desc.lnkItem2, Desc.lnkItem3}
                           For Item = 0 To 2
                               ' LinkLabel has no public click method, so the protected
                               ' OnLinkClicked is invoked with its first link, raising LinkClicked
                               ' as a click would.
                               GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Links(Item), {New LinkLabelLinkClickedEventArgs(Links(Item).Links(0))})
                               ' The started process runs on its own, so this waits up to 50 times
                               ' 100 ms for its marker.
                               For Waited = 1 To 50
                                   If File.Exists(Scripts(Item) & ".opened") Then Exit For
                                   Threading.Thread.Sleep(100)
                               Next
                               ' The script path is the message, naming which part's link failed.
                               Assert.True(File.Exists(Scripts(Item) & ".opened"), Scripts(Item))
                           Next
                           Desc.DescClose.PerformClick()
                       End Sub))
    End Sub

    <Fact>
    Public Sub CloseThenDescribeAgainShowsTheNewChoice()
        RunProgram(Sub(Main)
                       ' The first showing closes at once. The second must show the newly chosen
                       ' third part, not text left from the first.
                       Describe(Main, {"SPL16-1R0", "SPC16-104", "SPF31-221"}, Sub(Desc) Desc.DescClose.PerformClick())
                       Describe(Main, {"SPL16-1R0", "SPC16-104", "SPF31-102"},
                           Sub(Desc)
                               Assert.Contains("Itemname : SPF31-102", Desc.DescLabel.Text)
                               Assert.DoesNotContain("SPF31-221", Desc.DescLabel.Text)
                               Desc.DescClose.PerformClick()
                           End Sub)
                   End Sub)
    End Sub
End Class
