' Converts a 128×64 monochrome logo between a row-major pixel grid (Logo1Pixels, index
' row*128+column) and a page-packed byte list shown as comma-separated "0x" hex text in
' TBLogoBytes. In that byte list each byte covers one column of an 8-row page, and the page's top
' row sits in bit 0. Button1 packs the grid into text, while Button2 and Button3 parse the text
' back into the grid and then pass each grid row, as a string of '0' and '1', to
' fVXDatFiles.UpdateListLine. Two strips of toggle boxes (128 across and 64 down) are edited by
' mouse: the MouseDown, MouseMove and MouseUp handlers share a pressed flag and the last box
' index, and their Paint handlers draw from the same arrays whenever TabPage3.Refresh runs.
Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    'Split in 8 page len 128
    'Page1: 0 8 16 24 ... 1016 1024
    'Page8: 7 15 23 31 ... 1023 1031

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        Dim LogoHexValue(17) As Byte
        Dim LogoDataList As List(Of Byte)
        Dim lStopWatch As New Stopwatch
        Dim iA As Integer
        Dim tByte As Byte
        Dim iPage, iCnt As Integer
        ' Bit buffer for 1024 bytes: byte n's bits are kept at n*8+0 to n*8+7, most significant
        ' bit first, which is the order the packing loop below reads them.
        Dim TmpLogo1byte(1024 * 8 - 1) As Boolean
        Dim hEx As String
        Dim vEx As String
        Dim Logo2_Pen_X_Offset As Integer
        Dim Logo2_Pen_Y_Offset As Integer


        ' iPage rises by 128 per page, so iPage is the page's first byte index and 8*iPage
        ' (page*1024) is its first pixel index in the grid.
        iPage = 0
        LogoDataList = New List(Of Byte)
        LogoDataList.Clear()
        updatedatList()

        ToolStripProgressBar1.Value = 0
        ToolStripProgressBar1.Maximum = 64

        ' Each of the 8 inner loops handles one row r (0..7) of the page, where iI = r*128 +
        ' column. For example, pixel row 10, column 5 is page 1 with r = 2: it is read from index
        ' 1024+261 = 1285 and stored at (128+261-255)*8-3 = 1069 = 133*8+5, which is byte 133
        ' (128+5) at position 5, with weight 4 = 2^2.
        For iImg As Integer = 1 To 8

            For iI As Integer = 0 To 128 - 1
                ' Row 0 of the page lands at position 7 of its byte, which the packing loop
                ' weights as 1, so the top row becomes bit 0.
                TmpLogo1byte((iPage + iI + 1) * 8 - 1) = Logo1Pixels(8 * iPage + iI)
            Next

            For iI As Integer = 128 To 256 - 1
                TmpLogo1byte((iPage + iI - 127) * 8 - 2) = Logo1Pixels(8 * iPage + iI)
            Next

            For iI As Integer = 256 To 384 - 1
                TmpLogo1byte((iPage + iI - 255) * 8 - 3) = Logo1Pixels(8 * iPage + iI)
            Next

            For iI As Integer = 384 To 512 - 1
                TmpLogo1byte((iPage + iI - 383) * 8 - 4) = Logo1Pixels(8 * iPage + iI)
            Next


            For iI As Integer = 512 To 640 - 1
                TmpLogo1byte((iPage + iI - 511) * 8 - 5) = Logo1Pixels(8 * iPage + iI)
            Next


            For iI As Integer = 640 To 768 - 1
                TmpLogo1byte((iPage + iI - 639) * 8 - 6) = Logo1Pixels(8 * iPage + iI)
            Next


            For iI As Integer = 768 To 896 - 1
                TmpLogo1byte((iPage + iI - 767) * 8 - 7) = Logo1Pixels(8 * iPage + iI)
            Next


            For iI As Integer = 896 To 1024 - 1
                ' Row 7 of the page lands at position 0, which is weighted 128, so the bottom row
                ' becomes bit 7.
                TmpLogo1byte((iPage + iI - 895) * 8 - 8) = Logo1Pixels(8 * iPage + iI)
            Next

            iPage = iPage + 128
        Next


        tByte = 0

        TBLogoBytes.Text = ""
        vEx = ""

        ' Emits all 1024 bytes in page order, and within each page in column order, so byte n =
        ' page*128 + column.
        For iI As Integer = 0 To (128 * 8) - 1

            tByte = 0

            If TmpLogo1byte((iI * 8) + 0) = True Then
                tByte = tByte + 128
            End If
            If TmpLogo1byte((iI * 8) + 1) = True Then
                tByte = tByte + 64
            End If
            If TmpLogo1byte((iI * 8) + 2) = True Then
                tByte = tByte + 32
            End If
            If TmpLogo1byte((iI * 8) + 3) = True Then
                tByte = tByte + 16
            End If
            If TmpLogo1byte((iI * 8) + 4) = True Then
                tByte = tByte + 8
            End If
            If TmpLogo1byte((iI * 8) + 5) = True Then
                tByte = tByte + 4
            End If
            If TmpLogo1byte((iI * 8) + 6) = True Then
                tByte = tByte + 2
            End If
            If TmpLogo1byte((iI * 8) + 7) = True Then
                tByte = tByte + 1
            End If

            ' Hex returns uppercase digits with no padding, so 10 gives "A" and is padded to "0A".
            ' Every entry ends in a comma, the last one too, which the parsers in Button2 and
            ' Button3 need in order to pick up the final byte.
            hEx = Hex(tByte)

            If hEx.Length = 1 Then
                hEx = "0" & hEx
            End If

            vEx = vEx & "0x" & hEx & ","

        Next

        TBLogoBytes.Text = vEx

    End Sub

    ''' <summary>
    ''' Parses the hex text, regroups the bytes from column order into page order, writes the
    ''' regrouped text back, and unpacks it into the first TBColumns columns of the pixel grid.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click

        Dim iFL As Integer
        Dim iPage As Integer
        Dim lLogo1RowsList As List(Of Byte) = New List(Of Byte)
        Dim lLogoRawList As List(Of Byte) = New List(Of Byte)
        Dim lCols As Integer
        Dim lPages As Integer
        Dim lTmpByte As Integer
        Dim A As Integer

        iFL = 0
        iPage = 0
        Dim lHEXFileLine As Integer = TBLogoBytes.Text.Length
        ' Room for 1024 bytes of bits. Bytes that are not supplied stay False and so read as unset
        ' pixels.
        Dim bBool(1024 * 8 - 1) As Boolean
        Dim tstr As String = ""

        ' Gathers characters until a comma and then keeps only the two characters before that
        ' comma, so "0x3F," yields "3F". Every entry therefore needs exactly two hex digits, and
        ' any text after the last comma is dropped.
        For kL As Integer = 1 To lHEXFileLine
            tstr = tstr & Mid(TBLogoBytes.Text, kL, 1)
            If Mid(TBLogoBytes.Text, kL, 1) = "," Then

                tstr = Mid(tstr, tstr.Length - 2, 2)
                ' The string "&H3F" converts implicitly to the Integer 63, and adding it to the
                ' Byte list limits values to 0..255.
                lTmpByte = "&H" & tstr

                lLogo1RowsList.Add(lTmpByte)
                tstr = ""
            End If
        Next

        ' The text boxes convert implicitly to Integer, so text that is not numeric throws here.
        lPages = TBPages.Text
        lCols = TBColumns.Text

        ' Takes every lPages-th byte starting from offset K1-1. With lPages = 2, the input
        ' a0,b0,a1,b1,a2,b2 becomes a0,a1,a2,b0,b1,b2, so all bytes of the first page come before
        ' those of the next.
        For K1 As Integer = 1 To lPages
            For K2 As Integer = K1 - 1 To lLogo1RowsList.Count - 1 Step lPages
                lLogoRawList.Add(lLogo1RowsList(K2))
            Next
        Next

        tstr = ""

        For K2 As Integer = 0 To lLogoRawList.Count - 1
            If Hex(lLogoRawList(K2)).ToString.Length = 1 Then

                tstr = tstr & "0x0" & Hex(lLogoRawList(K2)).ToString & ","
            Else

                tstr = tstr & "0x" & Hex(lLogoRawList(K2)).ToString & ","
            End If
        Next

        ' The regrouped order replaces the text, so pressing this button a second time regroups
        ' the bytes again.
        TBLogoBytes.Text = tstr

        ' Expands each byte into eight '0'/'1' characters, most significant bit first, by
        ' subtracting weights from 128 down to 2.
        For K3 As Integer = 0 To lLogoRawList.Count - 1
            A = lLogoRawList(K3)
            tstr = ""
            If A >= 128 Then
                tstr = tstr & "1"
                A = A - 128
            Else
                tstr = tstr & "0"
            End If
            If A >= 64 Then
                tstr = tstr & "1"
                A = A - 64
            Else
                tstr = tstr & "0"
            End If
            If A >= 32 Then
                tstr = tstr & "1"
                A = A - 32
            Else
                tstr = tstr & "0"
            End If
            If A >= 16 Then
                tstr = tstr & "1"
                A = A - 16
            Else
                tstr = tstr & "0"
            End If
            If A >= 8 Then
                tstr = tstr & "1"
                A = A - 8
            Else
                tstr = tstr & "0"
            End If
            If A >= 4 Then
                tstr = tstr & "1"
                A = A - 4
            Else
                tstr = tstr & "0"
            End If
            If A >= 2 Then
                tstr = tstr & "1"
                A = A - 2
            Else
                tstr = tstr & "0"
            End If
            ' After all the subtractions A can only be 0 or 1 here.
            If A = 1 Then
                tstr = tstr & "1"
            Else
                tstr = tstr & "0"
            End If

            ' Character 1 (bit 7) goes to position K3*8+0, the same layout that Button1 packs
            ' from.
            For K1 As Integer = 0 To 7
                If Mid(tstr, K1 + 1, 1) = "1" Then
                    bBool((K3 * 8) + K1) = True
                Else
                    bBool((K3 * 8) + K1) = False
                End If
            Next

        Next

        ' Reverses the Button1 placement, but with lCols bytes per page. Byte iFL+column, bit r,
        ' sets grid row page*8+r at that column. Only the first lCols columns of each of the 8
        ' pages are written, and every other pixel keeps its value, so lCols must stay within 128.
        For K4 As Integer = 1 To 8
            For K1 As Integer = 0 To 0 + lCols - 1
                Logo1Pixels((8 * iPage) + K1) = bBool((iFL + K1 + 1) * 8 - 1)
            Next

            For K1 As Integer = 128 To 128 + lCols - 1
                Logo1Pixels((8 * iPage) + K1) = bBool((iFL + K1 - 127) * 8 - 2)
            Next

            For K1 As Integer = 256 To 256 + lCols - 1
                Logo1Pixels((8 * iPage) + K1) = bBool((iFL + K1 - 255) * 8 - 3)
            Next

            For K1 As Integer = 384 To 384 + lCols - 1
                Logo1Pixels((8 * iPage) + K1) = bBool((iFL + K1 - 383) * 8 - 4)
            Next

            For K1 As Integer = 512 To 512 + lCols - 1
                Logo1Pixels((8 * iPage) + K1) = bBool((iFL + K1 - 511) * 8 - 5)
            Next

            For K1 As Integer = 640 To 640 + lCols - 1
                Logo1Pixels((8 * iPage) + K1) = bBool((iFL + K1 - 639) * 8 - 6)
            Next

            For K1 As Integer = 768 To 768 + lCols - 1
                Logo1Pixels((8 * iPage) + K1) = bBool((iFL + K1 - 767) * 8 - 7)
            Next

            For K1 As Integer = 896 To 896 + lCols - 1
                Logo1Pixels((8 * iPage) + K1) = bBool((iFL + K1 - 895) * 8 - 8)
            Next

            ' The next page's bytes begin lCols bytes later. With lCols = 96, page 1 starts at
            ' byte 96.
            iFL = iFL + lCols
            iPage = iPage + 128
        Next

        Dim sLine As String
        Dim bStr As String
        ' Sends the 64 grid rows, each as a 128-character '0'/'1' string, to
        ' fVXDatFiles.UpdateListLine with indexes 1099 to 1162.
        For K1 As Integer = 0 To 64 - 1
            sLine = ""
            For K2 As Integer = 0 To 127
                If Logo1Pixels(K1 * 128 + K2) = True Then
                    bStr = "1"
                Else
                    bStr = "0"
                End If
                sLine = sLine & bStr
            Next
            fVXDatFiles.UpdateListLine(sLine, 1099 + K1)
        Next

    End Sub


    ''' <summary>
    ''' Same parse and unpack as Button2, except that the bytes are taken as already in page order:
    ''' they are not regrouped and TBLogoBytes keeps the text as entered.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Dim iFL As Integer
        Dim iPage As Integer
        Dim lLogo1RowsList As List(Of Byte) = New List(Of Byte)
        Dim lLogoRawList As List(Of Byte) = New List(Of Byte)
        Dim lCols As Integer
        Dim lPages As Integer
        Dim lTmpByte As Integer
        Dim A As Integer

        iFL = 0
        iPage = 0
        Dim lHEXFileLine As Integer = TBLogoBytes.Text.Length
        Dim bBool(1024 * 8) As Boolean
        Dim tstr As String = ""


        For kL As Integer = 1 To lHEXFileLine
            tstr = tstr & Mid(TBLogoBytes.Text, kL, 1)
            If Mid(TBLogoBytes.Text, kL, 1) = "," Then

                tstr = Mid(tstr, tstr.Length - 2, 2)
                lTmpByte = "&H" & tstr

                lLogo1RowsList.Add(lTmpByte)
                tstr = ""
            End If
        Next

        lPages = TBPages.Text
        lCols = TBColumns.Text

        tstr = ""

        For K2 As Integer = 0 To lLogo1RowsList.Count - 1
            If Hex(lLogo1RowsList(K2)).ToString.Length = 1 Then
                tstr = tstr & "0x0" & Hex(lLogo1RowsList(K2)).ToString & ","
            Else
                tstr = tstr & "0x" & Hex(lLogo1RowsList(K2)).ToString & ","
            End If
        Next

        For K3 As Integer = 0 To lLogo1RowsList.Count - 1
            A = lLogo1RowsList(K3)
            tstr = ""
            If A >= 128 Then
                tstr = tstr & "1"
                A = A - 128
            Else
                tstr = tstr & "0"
            End If
            If A >= 64 Then
                tstr = tstr & "1"
                A = A - 64
            Else
                tstr = tstr & "0"
            End If
            If A >= 32 Then
                tstr = tstr & "1"
                A = A - 32
            Else
                tstr = tstr & "0"
            End If
            If A >= 16 Then
                tstr = tstr & "1"
                A = A - 16
            Else
                tstr = tstr & "0"
            End If
            If A >= 8 Then
                tstr = tstr & "1"
                A = A - 8
            Else
                tstr = tstr & "0"
            End If
            If A >= 4 Then
                tstr = tstr & "1"
                A = A - 4
            Else
                tstr = tstr & "0"
            End If
            If A >= 2 Then
                tstr = tstr & "1"
                A = A - 2
            Else
                tstr = tstr & "0"
            End If
            If A = 1 Then
                tstr = tstr & "1"
            Else
                tstr = tstr & "0"
            End If

            For K1 As Integer = 0 To 7
                If Mid(tstr, K1 + 1, 1) = "1" Then
                    bBool((K3 * 8) + K1) = True
                Else
                    bBool((K3 * 8) + K1) = False
                End If
            Next

        Next

        ' Byte iFL+column, bit r, becomes grid row page*8+r, with lCols bytes per page as in
        ' Button2.
        For K4 As Integer = 1 To 8
            For K1 As Integer = 0 To 0 + lCols - 1
                Logo1Pixels((8 * iPage) + K1) = bBool((iFL + K1 + 1) * 8 - 1)
            Next
            For K1 As Integer = 128 To 128 + lCols - 1
                Logo1Pixels((8 * iPage) + K1) = bBool((iFL + K1 - 127) * 8 - 2)
            Next

            For K1 As Integer = 256 To 256 + lCols - 1
                Logo1Pixels((8 * iPage) + K1) = bBool((iFL + K1 - 255) * 8 - 3)
            Next

            For K1 As Integer = 384 To 384 + lCols - 1
                Logo1Pixels((8 * iPage) + K1) = bBool((iFL + K1 - 383) * 8 - 4)
            Next

            For K1 As Integer = 512 To 512 + lCols - 1
                Logo1Pixels((8 * iPage) + K1) = bBool((iFL + K1 - 511) * 8 - 5)
            Next

            For K1 As Integer = 640 To 640 + lCols - 1
                Logo1Pixels((8 * iPage) + K1) = bBool((iFL + K1 - 639) * 8 - 6)
            Next

            For K1 As Integer = 768 To 768 + lCols - 1
                Logo1Pixels((8 * iPage) + K1) = bBool((iFL + K1 - 767) * 8 - 7)
            Next

            For K1 As Integer = 896 To 896 + lCols - 1
                Logo1Pixels((8 * iPage) + K1) = bBool((iFL + K1 - 895) * 8 - 8)
            Next

            iFL = iFL + lCols
            iPage = iPage + 128
        Next

        Dim sLine As String
        Dim bStr As String
        ' Passes the updated rows on with the same 1099+row indexes as Button2.
        For K1 As Integer = 0 To 64 - 1
            sLine = ""
            For K2 As Integer = 0 To 127
                If Logo1Pixels(K1 * 128 + K2) = True Then
                    bStr = "1"
                Else
                    bStr = "0"
                End If
                sLine = sLine & bStr
            Next
            fVXDatFiles.UpdateListLine(sLine, 1099 + K1)
        Next

    End Sub

    ''' <summary>
    ''' Box i (0..127) is drawn at x = (i+1)*5 with width 5, which is why the mouse handlers map X
    ''' to (X-5)\5. A set box is filled, a clear one is outlined.
    ''' </summary>
    Private Sub PBSelectHorizontal_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles PBSelectHorizontal.Paint
        Dim iCntBoxes As Integer = 0
        For iIx As Integer = 1 To 128
            If Logo1HorizontalPixels(iCntBoxes) = True Then
                e.Graphics.FillRectangle(Brushes.DarkGray, iIx * 5, 5, 5, 15)
            Else
                e.Graphics.DrawRectangle(Pens.DarkGray, iIx * 5, 5, 5, 15)
            End If
            iCntBoxes = iCntBoxes + 1
        Next
    End Sub

    ''' <summary>
    ''' Starts a drag: the first press takes a copy of the strip in Logo1PixelsBackup_H, notes the
    ''' box under the pointer and toggles it.
    ''' </summary>
    Private Sub PBSelectHorizontal_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PBSelectHorizontal.MouseDown
        If MouseDownNow_H = False Then
            ' Taken only while no press is active, so the copy holds the strip as it stood before
            ' this drag.
            Logo1PixelsBackup_H = Logo1HorizontalPixels.Clone
        End If
        MouseDownNow_H = True
        PBMouseStartX_H = e.X
        PBMouseStartY_H = e.Y
        PBMouseLastX_H = e.X
        PBMouseLastY_H = e.Y
        ' Because \ truncates toward zero, X from 1 to 9 all give box 0, and only X of 0 or less
        ' gives a negative index.
        LastPixelWas_H = (e.X - 5) \ 5

        Logo1PixelUpdate_H(e)
    End Sub

    ''' <summary>
    ''' Flips the one box under the pointer, ignoring clicks outside boxes 0..127, and repaints.
    ''' </summary>
    Private Sub Logo1PixelUpdate_H(e As System.Windows.Forms.MouseEventArgs)
        Dim lPixel_XPos As Integer
        Dim X_pos As Integer = e.X
        Dim Y_pos As Integer = e.Y

        lPixel_XPos = (X_pos - 5) \ 5

        If lPixel_XPos > 127 Then
            Exit Sub
        End If

        If lPixel_XPos < 0 Then
            Exit Sub
        End If

        If Logo1HorizontalPixels(lPixel_XPos) = True Then
            Logo1HorizontalPixels(lPixel_XPos) = False
        Else
            Logo1HorizontalPixels(lPixel_XPos) = True
        End If

        ' Repainting TabPage3 redraws the strip through its Paint handler.
        TabPage3.Refresh()

    End Sub

    ''' <summary>
    ''' While the button is held, entering a box to the right of the last one sets it and entering
    ''' one to the left clears it, so dragging right fills and dragging left erases. Boxes skipped
    ''' between two move events are left unchanged.
    ''' </summary>
    Private Sub PBSelectHorizontal_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PBSelectHorizontal.MouseMove
        Dim lPixel_XPos As Integer
        If MouseDownNow_H = True Then

            Dim X_pos As Integer = e.X
            Dim Y_pos As Integer = e.Y

            lPixel_XPos = (X_pos - 5) \ 5

            ' Leaving the strip exits before LastPixelWas_H is updated, so on return the direction
            ' is judged against the last box inside the strip.
            If lPixel_XPos > 127 Then
                Exit Sub
            End If

            If lPixel_XPos < 0 Then
                Exit Sub
            End If

            If lPixel_XPos <> LastPixelWas_H Then

                If lPixel_XPos > LastPixelWas_H Then
                    Logo1HorizontalPixels(lPixel_XPos) = True
                Else
                    Logo1HorizontalPixels(lPixel_XPos) = False
                End If

            End If

            ' This is recorded even when nothing changed. MouseDown sets it to the pressed box, so
            ' the first move of a drag compares against that box.
            LastPixelWas_H = lPixel_XPos
        End If

        ' Reached on every move inside the strip, pressed or not, so the strip is repainted each
        ' time.
        TabPage3.Refresh()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Ends the drag, so the next press takes a new backup copy.
    ''' </summary>
    Private Sub PBSelectHorizontal_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PBSelectHorizontal.MouseUp
        MouseDownNow_H = False
    End Sub


    'Vertical
    Private Sub PBSelectVertical_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles PBSelectVertical.Paint
        ' Box i (0..63) is drawn at y = (i+1)*5 with height 5, which matches the (Y-5)\5 mapping
        ' in the mouse handlers.
        Dim iCntBoxes As Integer = 0
        For iIx As Integer = 1 To 64
            If Logo1VerticalPixels(iCntBoxes) = True Then
                e.Graphics.FillRectangle(Brushes.DarkGray, 5, iIx * 5, 15, 5)
            Else
                e.Graphics.DrawRectangle(Pens.DarkGray, 5, iIx * 5, 15, 5)
            End If
            iCntBoxes = iCntBoxes + 1
        Next
    End Sub

    ''' <summary>
    ''' Vertical version of the horizontal MouseDown: it copies the strip into Logo1PixelsBackup_V,
    ''' notes the box from Y and toggles it.
    ''' </summary>
    Private Sub PBSelectVertical_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PBSelectVertical.MouseDown
        If MouseDownNow_V = False Then
            Logo1PixelsBackup_V = Logo1VerticalPixels.Clone
        End If
        MouseDownNow_V = True
        PBMouseStartX_V = e.X
        PBMouseStartY_V = e.Y
        PBMouseLastX_V = e.X
        PBMouseLastY_V = e.Y
        ' Y from 1 to 9 gives box 0, because \ truncates toward zero.
        LastPixelWas_V = (e.Y - 5) \ 5

        Logo1PixelUpdate_V(e)
    End Sub

    ''' <summary>
    ''' Flips the box under the pointer, ignoring positions outside 0..63; lPixel_XPos holds the box
    ''' index taken from Y.
    ''' </summary>
    Private Sub Logo1PixelUpdate_V(e As System.Windows.Forms.MouseEventArgs)
        Dim lPixel_XPos As Integer
        Dim X_pos As Integer = e.X
        Dim Y_pos As Integer = e.Y

        lPixel_XPos = (Y_pos - 5) \ 5

        If lPixel_XPos > 63 Then
            Exit Sub
        End If

        If lPixel_XPos < 0 Then
            Exit Sub
        End If

        If Logo1VerticalPixels(lPixel_XPos) = True Then
            Logo1VerticalPixels(lPixel_XPos) = False
        Else
            Logo1VerticalPixels(lPixel_XPos) = True
        End If

        TabPage3.Refresh()

    End Sub

    ''' <summary>
    ''' While the button is held, moving down into a new box sets it and moving up clears it.
    ''' Positions outside 0..63 exit without a repaint.
    ''' </summary>
    Private Sub PBSelectVertical_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PBSelectVertical.MouseMove
        Dim lPixel_XPos As Integer
        If MouseDownNow_V = True Then

            Dim X_pos As Integer = e.X
            Dim Y_pos As Integer = e.Y

            lPixel_XPos = (Y_pos - 5) \ 5

            If lPixel_XPos > 63 Then
                Exit Sub
            End If

            If lPixel_XPos < 0 Then
                Exit Sub
            End If

            If lPixel_XPos <> LastPixelWas_V Then

                If lPixel_XPos > LastPixelWas_V Then
                    Logo1VerticalPixels(lPixel_XPos) = True
                Else
                    Logo1VerticalPixels(lPixel_XPos) = False
                End If

            End If

            ' Updated on every in-range move, so the direction is always judged against the box
            ' most recently seen.
            LastPixelWas_V = lPixel_XPos
        End If

        TabPage3.Refresh()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Ends the vertical drag, so the next press takes a new backup copy.
    ''' </summary>
    Private Sub PBSelectVertical_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PBSelectVertical.MouseUp
        MouseDownNow_V = False
    End Sub

End Class
