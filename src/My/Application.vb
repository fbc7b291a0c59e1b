Namespace My
    ''' <summary>
    ''' The start: "/update &lt;notes&gt;" opens the update prompt, "&lt;message&gt;" opens the tip, unless
    ''' CheckWeeks.txt silences this week. The exit code is 1 after 开始更新, else 0.
    ''' </summary>
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = CreateForm(CommandLineArgs)
        End Sub

        Friend Shared Function CreateForm(Args As IList(Of String)) As Form
            If Args.Count > 1 AndAlso Args(0) = "/update" Then
                Dim Prompt As New TipMessage_Update
                Prompt.MemoEdit1.Text = Args(1)
                AddHandler Prompt.FormClosing, Sub() Environment.ExitCode = If(Prompt.CheckOK, 1, 0)
                Return Prompt
            End If
            Dim Tip As New TipMessage
            If Args.Count > 0 Then Tip.LabelControl1.Text = Args(0)
            Return Tip
        End Function

        ''' <summary>True when now lies inside the week saved in CheckWeeks.txt; a missing, empty or unreadable file means no silence.</summary>
        Friend Shared Function Silenced() As Boolean
            Try
                Dim Week() As String = IO.File.ReadAllText(Windows.Forms.Application.StartupPath & "\CheckWeeks.txt").Split(","c)
                Return Now >= CDate(Week(0)) AndAlso Now <= CDate(Week(1))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            e.Cancel = Silenced()
        End Sub
    End Class
End Namespace
