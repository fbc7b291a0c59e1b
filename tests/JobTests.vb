''' <summary>
''' The jobs, in this process through the forms and the start, and in a child process through the built
''' program under Mono, with xdotool pressing its buttons (the tests run under an X display).
''' </summary>
Public Class JobTests
    Implements IDisposable

    ''' <summary>
    ''' WeekFile sits beside the test host, where forms shown in this process write; ProgramWeekFile
    ''' sits beside SysaRex.exe, which the child program reads and writes.
    ''' </summary>
    Private Shared ReadOnly WeekFile As String = Path.Combine(Application.StartupPath, "CheckWeeks.txt")
    Private Shared ReadOnly ProgramDir As String = AppDomain.CurrentDomain.BaseDirectory
    Private Shared ReadOnly ProgramWeekFile As String = Path.Combine(ProgramDir, "CheckWeeks.txt")

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Runs after each test, so no test sees another's silence; the write-error test leaves
        ' CheckWeeks.txt as an empty directory, which Directory.Delete removes before File.Delete.
        For Each Name In {WeekFile, ProgramWeekFile}
            If Directory.Exists(Name) Then Directory.Delete(Name)
            File.Delete(Name)
        Next
    End Sub

    Private Shared Function Week(Sunday As Date) As String
        ' Gives the "start,end" pair that Silenced splits on the comma and reads with CDate,
        ' covering the Sunday from midnight through 23:59:59 on the Saturday six days later.
        Return Format(Sunday, "yyyy-MM-dd") & " 00:00:00," & Format(Sunday.AddDays(6), "yyyy-MM-dd") & " 23:59:59"
    End Function

    Private Shared Function ThisWeek() As String
        ' DayOfWeek counts Sunday as 0, so on a Wednesday (3) this steps back three days, and on a
        ' Sunday it stays on today.
        Return Week(Today.AddDays(-Today.DayOfWeek))
    End Function

    Private Shared Function Run(Command As String) As String
        Dim Child As Process = Process.Start(New ProcessStartInfo("xdotool", Command) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        ' Standard output is read to its end before waiting, so a full pipe cannot hold the child
        ' open.
        Dim Output As String = Child.StandardOutput.ReadToEnd()
        Child.WaitForExit()
        Return Output.TrimEnd()
    End Function

    ''' <summary>Waits for the program's control captioned Caption and clicks it.</summary>
    Private Shared Sub Click(Caption As String)
        ' 60 rounds with a 500 ms pause each give the control at least 30 s to appear before the
        ' TimeoutException.
        For Attempt = 1 To 60
            ' xdotool prints one window id per line; the final newline leaves an empty entry,
            ' which the next line skips.
            For Each Id In Run("search --onlyvisible --name .").Split(ControlChars.Lf)
                If Id <> "" AndAlso Run("getwindowname " & Id) = Caption Then
                    Threading.Thread.Sleep(1000)
                    Run("mousemove --window " & Id & " 5 5 click 1")
                    Exit Sub
                End If
            Next
            Threading.Thread.Sleep(500)
        Next
        Throw New TimeoutException(Caption)
    End Sub

    Private Shared Function StartProgram(Arguments As String) As Process
        ' The path is quoted so a directory name with spaces stays one argument to mono.
        Return Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(ProgramDir, "SysaRex.exe") & """ " & Arguments) With {.UseShellExecute = False})
    End Function

    ''' <summary>The program's exit code, or -1 when it has not ended within 30 s.</summary>
    Private Shared Function ExitCode(Program As Process) As Integer
        If Program.WaitForExit(30000) Then Return Program.ExitCode
        ' A program still open after 30 s is killed, and -1 then fails any assertion expecting 0
        ' or 1.
        Program.Kill()
        Return -1
    End Function

    <Fact>
    Public Sub Start_ShowsTheTextEachPromptWasStartedWith()
        Using Prompt As TipMessage_Update = Global.SysaRex.My.MyApplication.CreateForm({"/update", "notes"}),
              Tip As TipMessage = Global.SysaRex.My.MyApplication.CreateForm({"message"})
            Assert.Equal("notes", Prompt.MemoEdit1.Text)
            Assert.Equal("message", Tip.LabelControl1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TipOK_SavesThisWeekWhenCheckedAndClearsItWhenNot()
        ' Both cases share one file: the unchecked pass must overwrite what the checked pass saved
        ' with empty text.
        For Each Checked In {True, False}
            Dim Tip As New TipMessage
            Tip.Show()
            Tip.CheckEdit1.Checked = Checked
            Tip.SimpleButton2.PerformClick()
            Assert.True(Tip.IsDisposed)
            Assert.Equal(If(Checked, ThisWeek(), ""), File.ReadAllText(WeekFile))
        Next
    End Sub

    <Fact>
    Public Sub StartUpdate_SavesThisWeekAndEndsWithExitCode1()
        Dim Program As Process = StartProgram("/update notes")
        ' The check box is ticked first, so the saved week shows that 开始更新 honours it.
        Click("本周不再提醒！")
        Click("开始更新")
        Assert.Equal(1, ExitCode(Program))
        Assert.Equal(ThisWeek(), File.ReadAllText(ProgramWeekFile))
    End Sub

    <Fact>
    Public Sub Ignore_ClearsTheSilenceAndEndsWithExitCode0()
        ' Last week's range leaves the file present but Now outside it, so Silenced is false and
        ' the prompt opens.
        File.WriteAllText(ProgramWeekFile, Week(Today.AddDays(-Today.DayOfWeek - 7)))
        Dim Program As Process = StartProgram("/update notes")
        Click("忽略")
        Assert.Equal(0, ExitCode(Program))
        Assert.Equal("", File.ReadAllText(ProgramWeekFile))
    End Sub

    <Fact>
    Public Sub Start_OpensNoWindowInASilencedWeekButDoesAfterIt()
        File.WriteAllText(ProgramWeekFile, ThisWeek())
        ' With this week saved, Startup is cancelled and the program ends with 0 without any
        ' window to click.
        Assert.Equal(0, ExitCode(StartProgram("message")))

        File.WriteAllText(ProgramWeekFile, Week(Today.AddDays(-Today.DayOfWeek - 7)))
        Dim Program As Process = StartProgram("message")
        Click("确定")
        Assert.Equal(0, ExitCode(Program))
    End Sub

    <Fact>
    Public Sub Load_PlacesEachFormAtTheBottomRightOfTheWorkingArea()
        Dim Area As Rectangle = Screen.PrimaryScreen.WorkingArea
        For Each Form As Form In {New TipMessage, New TipMessage_Update}
            Form.Show()
            ' A 5-pixel margin: a 300-pixel-wide form in a 1920-pixel-wide area lands at x = 1615.
            Assert.Equal(New Point(Area.Width - Form.Width - 5, Area.Height - Form.Height - 5), Form.Location)
            Form.Close()
        Next
    End Sub

    <Fact>
    Public Sub Buttons_ShowTheWriteErrorThenCloseOrEndWhenCheckWeeksCannotBeWritten()
        ' A directory named CheckWeeks.txt makes every write fail, so each button leads to an
        ' error box whose OK must be clicked before the program ends with that button's code.
        Directory.CreateDirectory(ProgramWeekFile)
        For Each Press As (Arguments As String, Button As String, Code As Integer) In {("message", "确定", 0), ("/update notes", "忽略", 0), ("/update notes", "开始更新", 1)}
            Dim Program As Process = StartProgram(Press.Arguments)
            Click("本周不再提醒！")
            Click(Press.Button)
            Click("OK")
            Assert.Equal(Press.Code, ExitCode(Program))
        Next
    End Sub
End Class
