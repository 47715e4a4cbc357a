''' <summary>
''' Timer ticks count up on the try button's caption, which the click handler then checks to decide
''' whether it may hide the form.
''' </summary>
Public Class SplashScreen1
    Dim Cnt As Integer = 0

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Cnt = Cnt + 1
        cmd_try.Text = Cnt & " / 3"

        ' Ticks one to three show "1 / 3" to "3 / 3"; the fourth unlocks the button and stops the
        ' timer.
        If Cnt = 4 Then
            cmd_try.Text = "Try It"
            Timer1.Enabled = False
        End If
    End Sub

    Private Sub cmd_try_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_try.Click
        ' While a count shows, clicks do nothing.
        If cmd_try.Text = "Try It" Then
            Me.Hide()
            cmd_try.Text = "OK"
        ElseIf cmd_try.Text = "OK" Then
            Me.Hide()
        End If
    End Sub

    Private Sub cmd_buy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_buy.Click
        Process.Start("http://www.tagtools.example/purchase.htm")
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("http://www.tagtools.example")
    End Sub
End Class
