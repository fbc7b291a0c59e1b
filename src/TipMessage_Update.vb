''' <summary>
''' Shows itself at the lower-right corner of the primary screen and offers two buttons that each
''' write CheckWeeks.txt in the startup folder: the week range as "start,end" when the check box is
''' ticked, empty text otherwise. SimpleButton1 then sets CheckOK and closes the form, while
''' SimpleButton2 ends the whole process; CheckOK is reset to False on every load.
''' </summary>
Public Class TipMessage_Update
    ''' <summary>
    ''' Public so code holding the form can tell afterwards whether SimpleButton1 closed it; any
    ''' other way of closing leaves it False.
    ''' </summary>
    Public CheckOK As Boolean = False
    Dim WeekStart As DateTime = New DateTime(Now.Year, Now.Month, Now.Day, 0, 0, 0).AddDays(-Now.DayOfWeek)
    Dim WeekEnd As DateTime = New DateTime(Now.Year, Now.Month, Now.Day, 23, 59, 59).AddDays(6 - Now.DayOfWeek)
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click

        Try

            Dim WeekStartS As String = Format(WeekStart, "yyyy-MM-dd HH:mm:ss")
            Dim WeekEndS As String = Format(WeekEnd, "yyyy-MM-dd HH:mm:ss")


            If CheckEdit1.Checked Then
                System.IO.File.WriteAllText(Application.StartupPath & "\CheckWeeks.txt", WeekStartS & "," & WeekEndS, System.Text.Encoding.UTF8)
            Else
                System.IO.File.WriteAllText(Application.StartupPath & "\CheckWeeks.txt", "", System.Text.Encoding.UTF8)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' Ends the process with exit code 0 straight away, even after a failed write, so nothing
        ' after the form runs.
        Environment.Exit(0)
    End Sub


    Private Sub TipMessage_Update_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CheckOK = False
        Try
            Dim ScreenWidth As Integer = Screen.PrimaryScreen.WorkingArea.Width
            Dim ScreenHeight As Integer = Screen.PrimaryScreen.WorkingArea.Height

            ' Subtracting the form's size plus 5 pixels puts its corner just inside the working
            ' area; on failure it keeps its default location.
            Me.Location = New System.Drawing.Point(ScreenWidth - Me.Width - 5, ScreenHeight - Me.Height - 5)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Try

            Dim WeekStartS As String = Format(WeekStart, "yyyy-MM-dd HH:mm:ss")
            Dim WeekEndS As String = Format(WeekEnd, "yyyy-MM-dd HH:mm:ss")


            If CheckEdit1.Checked Then
                System.IO.File.WriteAllText(Application.StartupPath & "\CheckWeeks.txt", WeekStartS & "," & WeekEndS, System.Text.Encoding.UTF8)
            Else
                System.IO.File.WriteAllText(Application.StartupPath & "\CheckWeeks.txt", "", System.Text.Encoding.UTF8)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        CheckOK = True
        Me.Close()
    End Sub
End Class
