' Paints the tab control itself with the visual-style TabRenderer. After filling the background
' and framing the selected page, each tab is rendered into a bitmap as if the tabs sat on top. The
' bitmap is then rotated to match Alignment and copied into the tab's rectangle. For bottom tabs
' the caption is added after rotation so it reads upright.
Imports System.Windows.Forms.VisualStyles

Public Class VisualTabControl

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)

        ' Fill the client area of the tab control
        e.Graphics.FillRectangle( _
          SystemBrushes.Control, Me.ClientRectangle)

        ' No pages - we can quit here
        If Me.TabPages.Count = 0 Then
            Return
        End If

        ' Draw tab pages
        Dim page As TabPage = Me.TabPages(Me.SelectedIndex)
        ' The frame starts 2 px left of and above the page and is 5 px larger, so the border lies
        ' outside the page area; a page at (4,24,100,80) gives (2,22,105,85).
        Dim rc As New Rectangle(page.Bounds.X - 2, _
          page.Bounds.Y - 2, page.Bounds.Width + 5, page.Bounds.Height + 5)
        TabRenderer.DrawTabPage(e.Graphics, rc)

        ' Draw tabs
        For ndx As Integer = 0 To Me.TabPages.Count - 1
            page = Me.TabPages(ndx)

            rc = Me.GetTabRect(ndx)
            Dim tabState As TabItemState
            If Not Me.Enabled Then
                tabState = TabItemState.Disabled
            ElseIf Me.SelectedIndex = ndx Then
                tabState = TabItemState.Selected
            Else
                tabState = TabItemState.Normal
            End If

            ' Make selected tabs slightly larger
            If Me.SelectedIndex = ndx Then
                If Me.Alignment = TabAlignment.Top Then
                    rc.Height += 1
                ElseIf Me.Alignment = TabAlignment.Bottom Then
                    rc.Y -= 2
                    rc.Height += 2
                ElseIf Me.Alignment = TabAlignment.Left Then
                    rc.Width += 1
                ElseIf Me.Alignment = TabAlignment.Right Then
                    rc.X -= 2
                    rc.Width += 2
                End If
            End If

            ' Create a bitmap the size of the tab
            Dim bitmapSize As Size
            ' Side tabs are drawn unrotated first, so width and height swap; a 20x80 rect gives an
            ' 80x20 bitmap, which the later 90 or 270 degree turn makes 20x80 again.
            If Me.Alignment = TabAlignment.Left OrElse _
            Me.Alignment = TabAlignment.Right Then
                bitmapSize = New Size(rc.Height, rc.Width)
            Else
                bitmapSize = rc.Size
            End If
            Dim tabText As String = page.Text
            ' Bottom tabs are drawn without text because the 180 degree turn would leave it upside
            ' down; the caption is drawn after rotation.
            If Me.Alignment = TabAlignment.Bottom Then tabText = ""

            Dim bm As New Bitmap(bitmapSize.Width, bitmapSize.Height)

            ' Draw the tab in the bitmap
            Dim g As Graphics = Graphics.FromImage(bm)
            ' The rectangle extends 1 px past the bitmap, so the bottom row of the rendered tab is
            ' cut off.
            TabRenderer.DrawTabItem(g, _
              New Rectangle(0, 0, bm.Width, bm.Height + 1), _
              tabText, page.Font, False, tabState)
            g.Dispose()

            ' Rotate the bitmap if necessary
            If Me.Alignment = TabAlignment.Bottom Then
                bm.RotateFlip(RotateFlipType.Rotate180FlipNone)
            ElseIf Me.Alignment = TabAlignment.Left Then
                bm.RotateFlip(RotateFlipType.Rotate270FlipNone)
            ElseIf Me.Alignment = TabAlignment.Right Then
                bm.RotateFlip(RotateFlipType.Rotate90FlipNone)
            End If

            ' Draw the bitmap onto the tab
            If Me.Alignment = TabAlignment.Bottom Then
                Dim sf As New StringFormat
                sf.Alignment = StringAlignment.Center
                sf.LineAlignment = StringAlignment.Center
                g = Graphics.FromImage(bm)
                g.DrawString(page.Text, page.Font, _
                  SystemBrushes.ControlText, New RectangleF(0, 0, _
                    bm.Width, bm.Height), sf)
                g.Dispose()
                sf.Dispose()
            End If
            ' Drawn at the tab's top-left using the bitmap's own size, which after rotation
            ' matches the tab rectangle again.
            e.Graphics.DrawImage(bm, rc.X, rc.Y, bm.Width, bm.Height)
            bm.Dispose()
        Next
    End Sub

End Class
