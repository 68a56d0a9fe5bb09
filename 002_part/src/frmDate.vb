''' <summary>
''' On load, fills the year list with this year through four years ahead, selects this year, and
''' sets the month box to the unpadded month number, so March gives "3"; on close, copies both
''' boxes' text into Program.Start_YYYY and Program.Start_MM.
''' </summary>
Public Class frmDate

    Private Sub frmDate_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Program.Start_YYYY = StartYYYY.Text
        Program.Start_MM = StartMM.Text
    End Sub

    Private Sub frmDate_Load(sender As Object, e As EventArgs) Handles Me.Load

        StartYYYY.Items.Add(Today.Year.ToString)
        StartYYYY.Items.Add((Today.Year + 1).ToString)
        StartYYYY.Items.Add((Today.Year + 2).ToString)
        StartYYYY.Items.Add((Today.Year + 3).ToString)
        StartYYYY.Items.Add((Today.Year + 4).ToString)
        StartYYYY.SelectedIndex = 0

        StartMM.Text = Today.Month.ToString
    End Sub
End Class
