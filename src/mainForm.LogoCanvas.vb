' Edits a 128 by 64 grid of on/off cells held in Logo1Pixels, which PictureBox1 draws as 5-pixel
' squares set 5 pixels in from its top-left corner. A press either places text through
' LogoTextPixelUpdate or starts a drag. For a drag, MouseDown copies the grid into
' Logo1PixelsBackup and sets MouseDownNow; MouseMove then paints, erases, or rubber-bands a filled
' or erasing box against that copy until MouseUp clears the flag. The shift buttons move only
' cells whose row is flagged in Logo1VerticalPixels and whose column is flagged in
' Logo1HorizontalPixels. Each change ends with TabPage3.Refresh, and Paint redraws the cells in
' row-major order, where index = row * 128 + column.
Partial Public Class mainForm
    Inherits System.Windows.Forms.Form


    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown

        Dim TempText = ""
        ' Stays False for the large-text call and is set True only in the small-text branch.
        Dim SmallText As Boolean = False

        ' Text mode comes before small text and drawing, but a press with X or Y of 0 or less
        ' skips both text branches and starts a drag instead.
        If CBLogoText.Checked And e.X > 0 And e.Y > 0 Then 'Add Text if required
            TempText = InputBox("Enter Text", "Text")
            ' InputBox returns an empty string when it is cancelled or left blank, so nothing is
            ' placed.
            If TempText <> "" Then
                LogoTextPixelUpdate(TempText, e.X, e.Y, SmallText)
            End If
        Else
            If CBLogoTextSmall.Checked And e.X > 0 And e.Y > 0 Then '  Small Text

                ' Each screen cell is 5 pixels with a 5-pixel margin. Cell index 7295 is row 56,
                ' column 127 (56 * 128 + 127), so small text may only start on row 56 or above.
                If ((e.X - 5) \ 5 + 128 * ((e.Y - 5) \ 5)) > 7295 Then ' too low on screen
                Else
                    TempText = InputBox("Enter Text", "Text")
                    If TempText <> "" Then
                        SmallText = True
                        LogoTextPixelUpdate(TempText, e.X, e.Y, SmallText)
                    End If
                End If
            Else ' not adding text, setup for a screen capture

                ' The grid is copied only when no drag is already running, so a second press
                ' during a drag keeps the copy made at the first press, which the box modes
                ' rebuild from.
                If MouseDownNow = True Then
                Else
                    Logo1PixelsBackup = Logo1Pixels.Clone()
                End If


                MouseDownNow = True

                PBMouseStartX = e.X
                PBMouseStartY = e.Y

                ' Because the start and last points are equal here, the first box undraw in
                ' MouseMove covers only the pressed cell.
                PBMouseLastX = e.X
                PBMouseLastY = e.Y

                ' The pressed cell, as MouseMove maps it, so the move that follows at the same
                ' place does not paint the flipped cell back on.
                LastPixelWas = (e.X - 5) \ 5 + 128 * ((e.Y - 5) \ 5)


                Logo1PixelUpdate(e)

            End If
        End If
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove


        ' Moves made with no button held do nothing but reach the refresh at the end.
        If MouseDownNow = True Then


            Dim TempX As Integer
            Dim TempY As Integer

            Dim ThisPixel As Integer
            Dim tempInt As Integer

            TempY = e.Y
            TempX = e.X


            tempInt = (TempY - 5) \ 5
            ' Example: the point (17, 12) gives column (17-5)\5 = 2 and row (12-5)\5 = 1, which is
            ' cell 130. Integer division truncates toward zero, so x from 1 to 4 also lands in
            ' column 0.
            ThisPixel = (TempX - 5) \ 5 + 128 * tempInt

            ' Leaving here, off the 128 x 64 cells (x 5 to 644), also skips the LastPixelWas update
            ' and the refresh at the end.
            If ThisPixel > 8191 Or TempX < 1 Or TempX > 644 Then
                Exit Sub
            Else
                ' A Y of 0 or less gives row -1 or lower and a negative index, so the move is
                ' ignored.
                If ThisPixel < 0 Then
                    Exit Sub
                Else

                    ' Work is done only when the pointer enters a different cell, so repeated
                    ' moves inside one cell change nothing.
                    If ThisPixel <> LastPixelWas Then


                        If CBPaint.Checked = True Then ' Paint to make lines
                            Logo1Pixels(ThisPixel) = True
                        Else

                            If CBBox.Checked = True Then ' Box
                                Dim StepX As Integer
                                Dim StepY As Integer

                                ' Each step follows the drag's direction; with Step 1 and an end
                                ' value below the start, the For loop would run zero times and the
                                ' box would not be undrawn.
                                If PBMouseStartX > PBMouseLastX Then
                                    StepX = -1
                                Else
                                    StepX = 1
                                End If
                                If PBMouseStartY > PBMouseLastY Then
                                    StepY = -1
                                Else
                                    StepY = 1
                                End If

                                'unDraw
                                For Z As Integer = PBMouseStartX To PBMouseLastX Step StepX
                                    ' The loops walk screen pixels rather than cells, so each cell
                                    ' is written up to 25 times with the same value.
                                    For Z2 As Integer = PBMouseStartY To PBMouseLastY Step StepY
                                        ThisPixel = (Z - 5) \ 5 + 128 * ((Z2 - 5) \ 5)
                                        If ThisPixel > 8191 Or Z < 1 Or Z > 644 Then
                                            Exit Sub
                                        Else
                                            If ThisPixel < 0 Then
                                                Exit Sub
                                            Else
                                                ' Cells of the previous rectangle that were off
                                                ' before the press go off again, while cells that
                                                ' were already on stay on.
                                                If Logo1PixelsBackup(ThisPixel) = False Then
                                                    Logo1Pixels(ThisPixel) = False
                                                End If
                                            End If
                                        End If
                                    Next
                                Next


                                ' Redraw

                                If PBMouseStartX > TempX Then
                                    StepX = -1
                                Else
                                    StepX = 1
                                End If
                                If PBMouseStartY > TempY Then
                                    StepY = -1
                                Else
                                    StepY = 1
                                End If

                                ' The rectangle from the start point to the current pointer is
                                ' filled. Its last iteration is at (TempX, TempY), so when the
                                ' loops finish ThisPixel again holds the pointer's cell.
                                For Z As Integer = PBMouseStartX To TempX Step StepX
                                    For Z2 As Integer = PBMouseStartY To TempY Step StepY
                                        ThisPixel = (Z - 5) \ 5 + 128 * ((Z2 - 5) \ 5)
                                        If ThisPixel > 8191 Or Z < 1 Or Z > 644 Then
                                            Exit Sub
                                        Else
                                            If ThisPixel < 0 Then
                                                Exit Sub
                                            Else
                                                Logo1Pixels(ThisPixel) = True
                                            End If
                                        End If
                                    Next
                                Next
                                ' Saved so that the next move undraws exactly this rectangle.
                                PBMouseLastX = e.X
                                PBMouseLastY = e.Y
                            Else

                                ' Erase box mirrors the box: the undraw restores cells that were
                                ' on in the copy, and the redraw clears the current rectangle.
                                If CBEBox.Checked = True Then ' Erase Box
                                    Dim StepX As Integer
                                    Dim StepY As Integer

                                    If PBMouseStartX > PBMouseLastX Then
                                        StepX = -1
                                    Else
                                        StepX = 1
                                    End If
                                    If PBMouseStartY > PBMouseLastY Then
                                        StepY = -1
                                    Else
                                        StepY = 1
                                    End If

                                    'unDraw
                                    For Z As Integer = PBMouseStartX To PBMouseLastX Step StepX
                                        For Z2 As Integer = PBMouseStartY To PBMouseLastY Step StepY
                                            ThisPixel = (Z - 5) \ 5 + 128 * ((Z2 - 5) \ 5)
                                            If ThisPixel > 8191 Or Z < 1 Or Z > 644 Then
                                                Exit Sub
                                            Else
                                                If ThisPixel < 0 Then
                                                    Exit Sub
                                                Else
                                                    ' Only cells that were on before the press are
                                                    ' turned back on; cells that the drag itself turned
                                                    ' off elsewhere are not touched.
                                                    If Logo1PixelsBackup(ThisPixel) = True Then
                                                        Logo1Pixels(ThisPixel) = True
                                                    End If
                                                End If
                                            End If
                                        Next
                                    Next


                                    ' Redraw

                                    If PBMouseStartX > TempX Then
                                        StepX = -1
                                    Else
                                        StepX = 1
                                    End If
                                    If PBMouseStartY > TempY Then
                                        StepY = -1
                                    Else
                                        StepY = 1
                                    End If

                                    For Z As Integer = PBMouseStartX To TempX Step StepX
                                        For Z2 As Integer = PBMouseStartY To TempY Step StepY
                                            ThisPixel = (Z - 5) \ 5 + 128 * ((Z2 - 5) \ 5)
                                            If ThisPixel > 8191 Or Z < 1 Or Z > 644 Then
                                                Exit Sub
                                            Else
                                                If ThisPixel < 0 Then
                                                    Exit Sub
                                                Else
                                                    Logo1Pixels(ThisPixel) = False
                                                End If
                                            End If
                                        Next
                                    Next

                                    PBMouseLastX = e.X
                                    PBMouseLastY = e.Y
                                Else 'EraserMode

                                    ' Eraser mode clears only the cell under the pointer.
                                    Logo1Pixels(ThisPixel) = False
                                End If

                            End If


                        End If

                    End If

                End If
            End If

            ' In the box modes this is the cell left by the redraw loop, which is the same as the
            ' pointer's cell.
            LastPixelWas = ThisPixel

        End If

        ' This runs on every move, whether or not a button is down; Refresh repaints TabPage3 and
        ' its child controls at once.
        TabPage3.Refresh()

    End Sub

    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        ' Only the drag flag is reset; Logo1PixelsBackup keeps its copy until the next press
        ' replaces it.
        MouseDownNow = False

    End Sub

    Private Sub PictureBox1_Paint(sender As Object, e As PaintEventArgs) Handles PictureBox1.Paint

        Dim TempINT As Integer
        TempINT = 0
        ' Z is the row plus one and Z2 the column plus one, so a cell is drawn at ((col+1)*5,
        ' (row+1)*5). Cell 130 therefore appears at (15, 10), and the 5-pixel margin matches the
        ' one MouseMove subtracts.
        For Z As Integer = 1 To 64
            For Z2 As Integer = 1 To 128

                If Logo1Pixels(TempINT) = True Then
                    ' Set cells are filled and clear cells are only outlined, so the grid stays
                    ' visible.
                    e.Graphics.FillRectangle(Brushes.Blue, Z2 * 5, Z * 5, 5, 5)

                Else
                    e.Graphics.DrawRectangle(Pens.Blue, Z2 * 5, Z * 5, 5, 5)

                End If
                ' TempINT counts 0 to 8191 in the same row-major order that MouseMove uses.
                TempINT = TempINT + 1
            Next
        Next


    End Sub

    Private Sub BuImageDown_Click(sender As System.Object, e As System.EventArgs) Handles BuImageDown.Click
        Dim Z As Integer
        Dim Z2 As Integer

        ' Rows run bottom-up so each row copies the one above before that row is overwritten. Only
        ' cells in selected rows and columns move, and a row below an unselected one is cleared.
        For Z = 63 To 1 Step -1

            ' Example: with rows 10 to 12 selected, row 12 takes row 11 and row 11 takes row 10,
            ' while row 10 is cleared because row 9 is not selected.
            If Logo1VerticalPixels(Z) Then
                For Z2 = 0 To 127

                    If Logo1HorizontalPixels(Z2) Then
                        Logo1Pixels(Z * 128 + Z2) = Logo1Pixels(Z * 128 + Z2 - 128) And Logo1VerticalPixels(Z - 1)
                    End If
                Next
            End If
        Next

        ' Row 0 is cleared for selected columns when row 0 itself is selected.
        For Z2 = 0 To 127

            ' Row 0 has no row above it to copy, so when it is selected it simply empties.
            If Logo1HorizontalPixels(Z2) And Logo1VerticalPixels(0) Then
                Logo1Pixels(Z2) = False
            End If
        Next

        TabPage3.Refresh()

    End Sub

    Private Sub BuImageUp_Click(sender As System.Object, e As System.EventArgs) Handles BuImageUp.Click
        Dim Z As Integer
        Dim Z2 As Integer

        ' Rows run top-down so each row reads the one below before it changes; a row above an
        ' unselected one is cleared.
        For Z = 0 To 62

            ' The loop stops at row 62 because row 63 has no row below it; the loop after this one
            ' handles row 63.
            If Logo1VerticalPixels(Z) Then
                For Z2 = 0 To 127

                    If Logo1HorizontalPixels(Z2) Then
                        ' Example: with rows 10 to 12 selected, row 10 takes row 11 and row 11
                        ' takes row 12, while row 12 is cleared because row 13 is not selected.
                        Logo1Pixels(Z * 128 + Z2) = Logo1Pixels(Z * 128 + Z2 + 128) And Logo1VerticalPixels(Z + 1)
                    End If
                Next
            End If
        Next

        For Z2 = 0 To 127

            If Logo1HorizontalPixels(Z2) And Logo1VerticalPixels(63) Then
                ' 8064 is 63 * 128, the first index of the bottom row.
                Logo1Pixels(Z2 + 8064) = False
            End If
        Next

        TabPage3.Refresh()

    End Sub

    Private Sub BuImageLeft_Click(sender As System.Object, e As System.EventArgs) Handles BuImageLeft.Click
        Dim Z As Integer
        Dim Z2 As Integer

        ' Z is the first index of each row, 0 to 8064 in steps of 128, so Z / 128 is an exact row
        ' number.
        For Z = 0 To 8064 Step 128
            If Logo1VerticalPixels(CInt(Z / 128)) Then
                ' Columns run left to right so each cell reads its right-hand neighbour before
                ' that neighbour changes. Column 127 has no right-hand neighbour and is dealt with
                ' below.
                For Z2 = 0 To 126

                    If Logo1HorizontalPixels(Z2) Then
                        Logo1Pixels(Z2 + Z) = Logo1Pixels(Z2 + Z + 1)
                        ' A selected column next to an unselected one is cleared rather than
                        ' taking a cell from outside the selection.
                        If Logo1HorizontalPixels(Z2 + 1) = False Then
                            Logo1Pixels(Z2 + Z) = False
                        End If
                    End If
                Next
            End If

        Next

        ' When column 127 is selected, it is cleared in the selected rows.
        If Logo1HorizontalPixels(127) Then
            ' Z visits 127, 255 and so on, the last cell of each row, and Z \ 128 is that cell's
            ' row.
            For Z = 127 To 8191 Step 128
                If Logo1VerticalPixels(Z \ 128) Then Logo1Pixels(Z) = False
            Next
        End If

        TabPage3.Refresh()

    End Sub

    Private Sub BuImageRight_Click(sender As System.Object, e As System.EventArgs) Handles BuImageRight.Click
        Dim Z As Integer
        Dim Z2 As Integer

        For Z = 0 To 8064 Step 128
            If Logo1VerticalPixels(CInt(Z / 128)) Then
                ' Columns run right to left so each cell reads its left-hand neighbour before that
                ' neighbour changes.
                For Z2 = 127 To 1 Step -1

                    If Logo1HorizontalPixels(Z2) Then
                        Logo1Pixels(Z2 + Z) = Logo1Pixels(Z2 + Z - 1)
                        If Logo1HorizontalPixels(Z2 - 1) = False Then
                            Logo1Pixels(Z2 + Z) = False
                        End If
                    End If
                Next
            End If

        Next


        ' When column 0 is selected, it is cleared in the selected rows.
        If Logo1HorizontalPixels(0) Then
            ' Z visits the first cell of each row.
            For Z = 0 To 8064 Step 128
                If Logo1VerticalPixels(Z \ 128) Then Logo1Pixels(Z) = False
            Next
        End If


        TabPage3.Refresh()

    End Sub

    Private Sub TrackBar1_Scroll(sender As Object, e As EventArgs) Handles TrackBar1.Scroll
        ' UpdatePixels is called only when LogoFilePath holds something other than spaces.
        If Trim(LogoFilePath) = "" Then
        Else
            UpdatePixels()
        End If

    End Sub

    Private Sub BuLogoInvert_Click(sender As System.Object, e As System.EventArgs) Handles BuLogoInvert.Click
        Dim Z As Integer
        ' Every element from 0 to 8192 is toggled, so pressing the button twice restores the grid.
        For Z = 0 To 8192
            If Logo1Pixels(Z) Then
                Logo1Pixels(Z) = False
            Else
                Logo1Pixels(Z) = True
            End If
        Next

        TabPage3.Refresh()

    End Sub

    ''' <summary>
    ''' Trims the text and pads it with spaces to 16 characters, with any odd space going in front.
    ''' Example: "HELLO" (5 characters) gives (16-5)\2 = 5 and Extra = 1, so 6 spaces go before and
    ''' 5 after.
    ''' </summary>
    Private Function CentreText(ByRef TempString As String)
        Dim Before As Integer
        Dim After As Integer
        Dim Extra As Integer
        Dim NewTotal As Integer

        ' TempString is ByRef, so the caller's variable is trimmed and padded as well as returned.
        TempString = Trim(TempString)
        Extra = TempString.Length
        NewTotal = (16 - Extra) \ 2
        Before = NewTotal
        After = NewTotal
        ' Extra now holds only the odd or even remainder of the length, so an even length such as
        ' 4 gets 6 spaces on each side.
        Extra = Extra Mod 2


        TempString = Space(Before + Extra) & TempString & Space(After)
        Return TempString

    End Function

    Private Function LeftAlignText(ByRef TempString As String)

        ' Because TempString is ByRef, the caller's variable is trimmed too, and the same trimmed
        ' string is returned.
        TempString = Trim(TempString)
        Return TempString

    End Function

End Class
