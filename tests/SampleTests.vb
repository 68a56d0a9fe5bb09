Imports ローテーション管理

''' <summary>
''' The sample's jobs, through frmMain and the forms and controls it joins.
''' </summary>
<Collection("Windows")>
Public Class SampleTests

    <Fact>
    Public Sub MainWindowOpensWithTitleTabAndGridDrawnByTheirOwnCode()
        Using form As New frmMain()
            Dim tabPainted As Boolean = False
            ' The handler only sets a flag, which shows that the tab control's own painting ran.
            AddHandler form.VisualTabControl1.Paint, Sub() tabPainted = True
            form.Show()
            ' Refresh repaints synchronously and DoEvents drains pending messages, so drawing is
            ' finished before the checks and the screen capture.
            form.Refresh()
            Application.DoEvents()

            Assert.Equal("ローテーション管理", form.GradientLabel1.xText)
            Assert.Equal("データ入力", form.VisualTabControl1.TabPages(0).Text)
            Assert.Equal({"課名", "開始時刻", "終了時刻", "必要人員数"},
                         form.DataGridViewEx1.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) c.HeaderText))
            Assert.True(tabPainted, "VisualTabControl.OnPaint did not run")

            ' The title's black shadow is on the screen.
            Dim title = form.GradientLabel1
            ' The capture copies real screen pixels, so the form must be shown and not covered.
            Using shot As New Bitmap(title.Width, title.Height), g = Graphics.FromImage(shot)
                g.CopyFromScreen(title.PointToScreen(Point.Empty), Point.Empty, shot.Size)
                ' Every pixel index i is scanned as x = i Mod width and y = i \ width, so for a
                ' 200-wide label i = 405 is pixel (5, 2); one pixel darker than 0.2 is enough.
                Assert.Contains(Enumerable.Range(0, shot.Width * shot.Height),
                                Function(i) shot.GetPixel(i Mod shot.Width, i \ shot.Width).GetBrightness() < 0.2F)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub TitleGradientRunsTheChosenWay()
        Using form As New frmMain()
            form.Show()
            Dim title = form.GradientLabel1
            ' A red-to-blue gradient has no green, so with the shadow off, pixels with green under
            ' 60 are taken as the gradient's ink.
            title.ShowShawdo = False
            title.FirstColor = Color.Red
            title.LastColor = Color.Blue
            title.ColorStyle = GradientLabel.Styles.Vertical
            ' Repeating one horizontal character gives a long row crossing many strokes.
            title.xText = "一一一一一一一一"
            title.Refresh()
            Using shot As New Bitmap(title.Width, title.Height), g = Graphics.FromImage(shot)
                g.CopyFromScreen(title.PointToScreen(Point.Empty), Point.Empty, shot.Size)
                ' Along the row through the strokes a top-to-bottom gradient has one colour.
                Dim ink = Function(y As Integer) Enumerable.Range(0, shot.Width).Where(Function(x) shot.GetPixel(x, y).G < 60).ToList()
                ' The row with the most ink pixels is taken as the row through the strokes.
                Dim row = Enumerable.Range(0, shot.Height).OrderByDescending(Function(y) ink(y).Count).First()
                Dim xs = ink(row)
                Assert.True(xs.Count > 60, "the title's strokes are not on the screen")
                ' Red is compared two pixels in from each end of that row, and it must stay within
                ' ±30 along the row. CInt makes the subtraction signed, since subtracting two
                ' Bytes overflows when the right pixel is redder.
                Assert.InRange(CInt(shot.GetPixel(xs(2), row).R) - shot.GetPixel(xs(xs.Count - 3), row).R, -30, 30)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub EnterMovesToTheNextCellWhetherEditingOrNot()
        Using form As New frmMain()
            form.Show()
            Dim grid = form.DataGridViewEx1
            ' Both key methods are protected on DataGridView, so reflection calls them on the
            ' grid.
            Dim press = Sub(name As String, arg As Object)
                            GetType(DataGridView).GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
                                .Invoke(grid, {arg})
                        End Sub
            grid.CurrentCell = grid(0, 0)
            grid.BeginEdit(True)
            grid.EditingControl.Text = "総務"
            ' Enter during editing goes through ProcessDialogKey. It must commit the value and
            ' move to column 1 of row 0, since the Point is (column, row).
            press("ProcessDialogKey", Keys.Enter)
            Assert.Equal("総務", grid(0, 0).Value)
            Assert.Equal(New Point(1, 0), grid.CurrentCellAddress)

            ' With no cell in edit mode, Enter goes to ProcessDataGridViewKey and must still move
            ' right, to column 2.
            Assert.False(grid.IsCurrentCellInEditMode)
            press("ProcessDataGridViewKey", New KeyEventArgs(Keys.Enter))
            Assert.Equal(New Point(2, 0), grid.CurrentCellAddress)
        End Using
    End Sub

    <Fact>
    Public Sub ChangingTheStartShowsTheChosenYearAndMonthInTheTitle()
        Using form As New frmMain()
            form.Show()
            Dim offered As String() = Nothing
            Dim monthShown As String = Nothing
            ' Next month wraps December to 1: 12 Mod 12 + 1 = 1, while month 5 gives 6.
            Dim nextMonth As String = (Today.Month Mod 12 + 1).ToString()
            ' ShowDialog blocks this method, so a Windows Forms timer ticking inside the modal
            ' loop is what reaches into the dialog.
            Dim timer As New Timer() With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    Dim dialog = Application.OpenForms.OfType(Of frmDate)().FirstOrDefault()
                    ' Ticks before the dialog opens do nothing, and stopping on the first tick
                    ' that finds it makes the handler act once.
                    If dialog Is Nothing Then Return
                    timer.Stop()
                    offered = dialog.StartYYYY.Items.Cast(Of String)().ToArray()
                    monthShown = dialog.StartMM.Text
                    ' Given the year list checked below, index 2 means this year plus 2.
                    dialog.StartYYYY.SelectedIndex = 2
                    dialog.StartMM.Text = nextMonth
                    ' Close is used rather than an OK button, and the title is still expected to
                    ' change.
                    dialog.Close()
                End Sub
            timer.Start()
            form.btnDate.PerformClick()
            timer.Dispose()

            ' The offered years must be exactly this year and the next four, as strings.
            Assert.Equal(Enumerable.Range(Today.Year, 5).Select(Function(y) y.ToString()), offered)
            Assert.Equal(Today.Month.ToString(), monthShown)
            ' The full-width space, the year and the month must appear in exactly this format.
            Assert.Equal("ローテーション管理　" & (Today.Year + 2) & "年" & nextMonth & "月", form.GradientLabel1.xText)
        End Using
    End Sub

    <Fact>
    Public Sub HelpButtonOpensTheHelpWindowWithItsPicture()
        Using form As New frmMain()
            form.Show()
            ' Only the presence of the images is checked, not their content.
            Assert.NotNull(form.btnHelp.Image)
            form.btnHelp.PerformClick()
            ' Single fails if the click opened no help window or more than one.
            Dim help = Application.OpenForms.OfType(Of frmHelp)().Single()
            Assert.Equal("データ入力操作説明", help.Text)
            Assert.NotNull(help.PictureBox1.Image)
        End Using
    End Sub
End Class
