''' <summary>
''' Shows itself at the lower-right corner of the primary screen and, when its button is clicked,
''' writes the current Sunday-to-Saturday week to CheckWeeks.txt in the startup folder if the check
''' box is ticked, or empties that file if not, then closes.
''' </summary>
Public Class TipMessage
    ''' <summary>
    ''' Both bounds are fixed when the form is built: Sunday 00:00:00 and Saturday 23:59:59 of that
    ''' week; on a Wednesday (DayOfWeek 3) they fall 3 days back and 3 days ahead.
    ''' </summary>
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
        Me.Close()
    End Sub

    Private Sub TipMessage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim ScreenWidth As Integer = Screen.PrimaryScreen.WorkingArea.Width
            Dim ScreenHeight As Integer = Screen.PrimaryScreen.WorkingArea.Height

            Me.Location = New System.Drawing.Point(ScreenWidth - Me.Width - 5, ScreenHeight - Me.Height - 5)
        Catch ex As Exception

        End Try
    End Sub
End Class
