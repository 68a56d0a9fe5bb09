Public Class frmMain

    ''' <summary>
    ''' frmDate stores the chosen year and month in Program when it closes, however it is closed.
    ''' </summary>
    Private Sub btnDate_Click(sender As Object, e As EventArgs) Handles btnDate.Click
        Using frm As New frmDate()
            frm.ShowDialog(Me)
        End Using
        GradientLabel1.xText = "ローテーション管理　" & Program.Start_YYYY & "年" & Program.Start_MM & "月"
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Dim frm As New frmHelp()
        frm.Show(Me)
    End Sub
End Class
