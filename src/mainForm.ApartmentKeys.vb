' Provides arrow-key navigation for a grid of ten rows and six columns of text boxes that sit
' beside a vertical scroll bar. The columns are apartment number, phone ID, block ID, access code,
' name and floor. One KeyDown handler serves all sixty boxes and picks the target box from the
' sender's Name string. Up and Down move within a column, and Left and Right move within a row.
' Down on row 9 or Up on row 0 steps aptVScrollBar by one instead of moving focus. After any of
' the four arrow keys the handler calls updatedatList and then UpdateView, both members of
' mainForm; any other key passes through with no action here.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class mainForm
    Inherits System.Windows.Forms.Form
#Region "Windows Code"

    ''' <summary>
    ''' Shared KeyDown handler for every box in the grid. Dispatch depends on the exact Name
    ''' property of the sender. Renaming a control in the designer without changing the matching
    ''' Case string drops navigation for that box. A new box added to the Handles list needs a Case
    ''' in each direction and a name that follows the column-prefix-plus-row-digit pattern. Every
    ''' listed control must be a TextBox, because each Select casts sender with CType, which throws
    ''' InvalidCastException for any other type.
    ''' </summary>
    Private Sub TBAptNo0_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBName9.KeyDown, TBAccessCode9.KeyDown, TBBlockID9.KeyDown, TBPhoneID9.KeyDown, TBAptNo9.KeyDown, TBName8.KeyDown, TBAccessCode8.KeyDown, TBBlockID8.KeyDown, TBPhoneID8.KeyDown, TBAptNo8.KeyDown, TBName7.KeyDown, TBAccessCode7.KeyDown, TBBlockID7.KeyDown, TBPhoneID7.KeyDown, TBAptNo7.KeyDown, TBName6.KeyDown, TBAccessCode6.KeyDown, TBBlockID6.KeyDown, TBPhoneID6.KeyDown, TBAptNo6.KeyDown, TBName5.KeyDown, TBAccessCode5.KeyDown, TBBlockID5.KeyDown, TBPhoneID5.KeyDown, TBAptNo5.KeyDown, TBName4.KeyDown, TBAccessCode4.KeyDown, TBBlockID4.KeyDown, TBPhoneID4.KeyDown, TBAptNo4.KeyDown, TBName3.KeyDown, TBAccessCode3.KeyDown, TBBlockID3.KeyDown, TBPhoneID3.KeyDown, TBAptNo3.KeyDown, TBName2.KeyDown, TBAccessCode2.KeyDown, TBBlockID2.KeyDown, TBPhoneID2.KeyDown, TBAptNo2.KeyDown, TBName1.KeyDown, TBAccessCode1.KeyDown, TBBlockID1.KeyDown, TBPhoneID1.KeyDown, TBAptNo1.KeyDown, TBName0.KeyDown, TBAccessCode0.KeyDown, TBBlockID0.KeyDown, TBPhoneID0.KeyDown, TBAptNo0.KeyDown, TBFloor9.KeyDown, TBFloor8.KeyDown, TBFloor7.KeyDown, TBFloor6.KeyDown, TBFloor5.KeyDown, TBFloor4.KeyDown, TBFloor3.KeyDown, TBFloor2.KeyDown, TBFloor1.KeyDown, TBFloor0.KeyDown
        Dim handled As Boolean = False
        ' Down: each box in rows 0 through 8 passes focus to the same column one row lower. Row 9
        ' has no lower box, so it advances the scroll bar instead.
        If e.KeyCode = Keys.Down Then
            ' Names are compared as whole strings, so a sender whose name matches no Case falls
            ' through the Select with no focus change.
            Select Case CType(sender, TextBox).Name
                ' In each column's run of ten cases, the row digit in the sender's name maps to
                ' the box whose digit is one higher; the same run repeats for all six columns.
                Case "TBAptNo0"
                    TBAptNo1.Focus()
                Case "TBAptNo1"
                    TBAptNo2.Focus()
                Case "TBAptNo2"
                    TBAptNo3.Focus()
                Case "TBAptNo3"
                    TBAptNo4.Focus()
                Case "TBAptNo4"
                    TBAptNo5.Focus()
                Case "TBAptNo5"
                    TBAptNo6.Focus()
                Case "TBAptNo6"
                    TBAptNo7.Focus()
                Case "TBAptNo7"
                    TBAptNo8.Focus()
                Case "TBAptNo8"
                    TBAptNo9.Focus()
                Case "TBAptNo9"
                    ' Scrolls only while Value + 9 is below Maximum, so Value can reach Maximum -
                    ' 9 at most. With Maximum 20 and Value 10, the test is 19 < 20 and Value
                    ' becomes 11. On the next press the test is 20 < 20, which is false, so Value
                    ' stays 11. Focus is not moved, so the caret stays in the bottom box.
                    If aptVScrollBar.Value + 9 < (aptVScrollBar.Maximum) Then aptVScrollBar.Value += 1
                    ' Marks this press as consumed by scrolling rather than by a focus change.
                    handled = True
                Case "TBPhoneID0"
                    TBPhoneID1.Focus()
                Case "TBPhoneID1"
                    TBPhoneID2.Focus()
                Case "TBPhoneID2"
                    TBPhoneID3.Focus()
                Case "TBPhoneID3"
                    TBPhoneID4.Focus()
                Case "TBPhoneID4"
                    TBPhoneID5.Focus()
                Case "TBPhoneID5"
                    TBPhoneID6.Focus()
                Case "TBPhoneID6"
                    TBPhoneID7.Focus()
                Case "TBPhoneID7"
                    TBPhoneID8.Focus()
                Case "TBPhoneID8"
                    TBPhoneID9.Focus()
                Case "TBPhoneID9"
                    If aptVScrollBar.Value + 9 < (aptVScrollBar.Maximum) Then aptVScrollBar.Value += 1
                    handled = True
                Case "TBBlockID0"
                    TBBlockID1.Focus()
                Case "TBBlockID1"
                    TBBlockID2.Focus()
                Case "TBBlockID2"
                    TBBlockID3.Focus()
                Case "TBBlockID3"
                    TBBlockID4.Focus()
                Case "TBBlockID4"
                    TBBlockID5.Focus()
                Case "TBBlockID5"
                    TBBlockID6.Focus()
                Case "TBBlockID6"
                    TBBlockID7.Focus()
                Case "TBBlockID7"
                    TBBlockID8.Focus()
                Case "TBBlockID8"
                    TBBlockID9.Focus()
                Case "TBBlockID9"
                    ' Same limit test as the apartment-number column, repeated so that every
                    ' column's bottom box scrolls identically.
                    If aptVScrollBar.Value + 9 < (aptVScrollBar.Maximum) Then aptVScrollBar.Value += 1
                    handled = True
                Case "TBAccessCode0"
                    TBAccessCode1.Focus()
                Case "TBAccessCode1"
                    TBAccessCode2.Focus()
                Case "TBAccessCode2"
                    TBAccessCode3.Focus()
                Case "TBAccessCode3"
                    TBAccessCode4.Focus()
                Case "TBAccessCode4"
                    TBAccessCode5.Focus()
                Case "TBAccessCode5"
                    TBAccessCode6.Focus()
                Case "TBAccessCode6"
                    TBAccessCode7.Focus()
                Case "TBAccessCode7"
                    TBAccessCode8.Focus()
                Case "TBAccessCode8"
                    TBAccessCode9.Focus()
                Case "TBAccessCode9"
                    If aptVScrollBar.Value + 9 < (aptVScrollBar.Maximum) Then aptVScrollBar.Value += 1
                    handled = True
                Case "TBName0"
                    TBName1.Focus()
                Case "TBName1"
                    TBName2.Focus()
                Case "TBName2"
                    TBName3.Focus()
                Case "TBName3"
                    TBName4.Focus()
                Case "TBName4"
                    TBName5.Focus()
                Case "TBName5"
                    TBName6.Focus()
                Case "TBName6"
                    TBName7.Focus()
                Case "TBName7"
                    TBName8.Focus()
                Case "TBName8"
                    TBName9.Focus()
                Case "TBName9"
                    If aptVScrollBar.Value + 9 < (aptVScrollBar.Maximum) Then aptVScrollBar.Value += 1
                    handled = True
                Case "TBFloor0"
                    TBFloor1.Focus()
                Case "TBFloor1"
                    TBFloor2.Focus()
                Case "TBFloor2"
                    TBFloor3.Focus()
                Case "TBFloor3"
                    TBFloor4.Focus()
                Case "TBFloor4"
                    TBFloor5.Focus()
                Case "TBFloor5"
                    TBFloor6.Focus()
                Case "TBFloor6"
                    TBFloor7.Focus()
                Case "TBFloor7"
                    TBFloor8.Focus()
                Case "TBFloor8"
                    TBFloor9.Focus()
                ' Floor, the last column, scrolls the same way as the other five at row 9.
                Case "TBFloor9"
                    If aptVScrollBar.Value + 9 < (aptVScrollBar.Maximum) Then aptVScrollBar.Value += 1
                    handled = True
            End Select
            ' Runs after the Select whether or not a Case matched. The list is refreshed and the
            ' view redrawn once per Down press, including presses that only moved focus and
            ' presses at the scroll limit that changed nothing; updatedatList always runs before
            ' UpdateView.
            updatedatList()
            UpdateView()
        ElseIf e.KeyCode = Keys.Up Then
            Select Case CType(sender, TextBox).Name
                Case "TBAptNo0"
                    ' Steps back only while Value differs from Minimum, so Value never drops below
                    ' Minimum. With Minimum 0 and Value 1, Value becomes 0, and another Up on row
                    ' 0 leaves it at 0. Unlike the Down test, no offset of 9 is applied here.
                    If aptVScrollBar.Value <> aptVScrollBar.Minimum Then aptVScrollBar.Value -= 1
                    handled = True
                Case "TBAptNo1"
                    ' Moving up from row 1 lands on row 0, whose own Up case is the one that
                    ' scrolls.
                    TBAptNo0.Focus()
                Case "TBAptNo2"
                    TBAptNo1.Focus()
                Case "TBAptNo3"
                    TBAptNo2.Focus()
                Case "TBAptNo4"
                    TBAptNo3.Focus()
                Case "TBAptNo5"
                    TBAptNo4.Focus()
                Case "TBAptNo6"
                    TBAptNo5.Focus()
                Case "TBAptNo7"
                    TBAptNo6.Focus()
                Case "TBAptNo8"
                    TBAptNo7.Focus()
                Case "TBAptNo9"
                    TBAptNo8.Focus()
                Case "TBPhoneID0"
                    If aptVScrollBar.Value <> aptVScrollBar.Minimum Then aptVScrollBar.Value -= 1
                    handled = True
                Case "TBPhoneID1"
                    TBPhoneID0.Focus()
                Case "TBPhoneID2"
                    TBPhoneID1.Focus()
                Case "TBPhoneID3"
                    TBPhoneID2.Focus()
                Case "TBPhoneID4"
                    TBPhoneID3.Focus()
                Case "TBPhoneID5"
                    TBPhoneID4.Focus()
                Case "TBPhoneID6"
                    TBPhoneID5.Focus()
                Case "TBPhoneID7"
                    TBPhoneID6.Focus()
                Case "TBPhoneID8"
                    TBPhoneID7.Focus()
                Case "TBPhoneID9"
                    TBPhoneID8.Focus()
                Case "TBBlockID0"
                    ' Block ID's top box uses the same Minimum test as every other column's row 0.
                    If aptVScrollBar.Value <> aptVScrollBar.Minimum Then aptVScrollBar.Value -= 1
                    handled = True
                Case "TBBlockID1"
                    TBBlockID0.Focus()
                Case "TBBlockID2"
                    TBBlockID1.Focus()
                Case "TBBlockID3"
                    TBBlockID2.Focus()
                Case "TBBlockID4"
                    TBBlockID3.Focus()
                Case "TBBlockID5"
                    TBBlockID4.Focus()
                Case "TBBlockID6"
                    TBBlockID5.Focus()
                Case "TBBlockID7"
                    TBBlockID6.Focus()
                Case "TBBlockID8"
                    TBBlockID7.Focus()
                Case "TBBlockID9"
                    TBBlockID8.Focus()
                Case "TBAccessCode0"
                    If aptVScrollBar.Value <> aptVScrollBar.Minimum Then aptVScrollBar.Value -= 1
                    handled = True
                Case "TBAccessCode1"
                    TBAccessCode0.Focus()
                Case "TBAccessCode2"
                    TBAccessCode1.Focus()
                Case "TBAccessCode3"
                    TBAccessCode2.Focus()
                Case "TBAccessCode4"
                    TBAccessCode3.Focus()
                Case "TBAccessCode5"
                    TBAccessCode4.Focus()
                Case "TBAccessCode6"
                    TBAccessCode5.Focus()
                Case "TBAccessCode7"
                    TBAccessCode6.Focus()
                Case "TBAccessCode8"
                    TBAccessCode7.Focus()
                Case "TBAccessCode9"
                    TBAccessCode8.Focus()
                Case "TBName0"
                    If aptVScrollBar.Value <> aptVScrollBar.Minimum Then aptVScrollBar.Value -= 1
                    handled = True
                Case "TBName1"
                    TBName0.Focus()
                Case "TBName2"
                    TBName1.Focus()
                Case "TBName3"
                    TBName2.Focus()
                Case "TBName4"
                    TBName3.Focus()
                Case "TBName5"
                    TBName4.Focus()
                Case "TBName6"
                    TBName5.Focus()
                Case "TBName7"
                    TBName6.Focus()
                Case "TBName8"
                    TBName7.Focus()
                Case "TBName9"
                    TBName8.Focus()
                Case "TBFloor0"
                    ' Floor's top box steps the scroll bar back like the other five columns.
                    If aptVScrollBar.Value <> aptVScrollBar.Minimum Then aptVScrollBar.Value -= 1
                    handled = True
                Case "TBFloor1"
                    TBFloor0.Focus()
                Case "TBFloor2"
                    TBFloor1.Focus()
                Case "TBFloor3"
                    TBFloor2.Focus()
                Case "TBFloor4"
                    TBFloor3.Focus()
                Case "TBFloor5"
                    TBFloor4.Focus()
                Case "TBFloor6"
                    TBFloor5.Focus()
                Case "TBFloor7"
                    TBFloor6.Focus()
                Case "TBFloor8"
                    TBFloor7.Focus()
                Case "TBFloor9"
                    TBFloor8.Focus()
            End Select
            ' Same refresh pair as the Down branch, run for every Up press, including presses at
            ' the top limit where Value did not change.
            updatedatList()
            UpdateView()
        ElseIf e.KeyCode = Keys.Right Then
            Select Case CType(sender, TextBox).Name
                Case "TBAptNo0"
                    ' Row 0 of the apartment-number column passes to row 0 of phone ID; each row
                    ' keeps its digit as it crosses columns.
                    TBPhoneID0.Focus()
                Case "TBAptNo1"
                    TBPhoneID1.Focus()
                Case "TBAptNo2"
                    TBPhoneID2.Focus()
                Case "TBAptNo3"
                    TBPhoneID3.Focus()
                Case "TBAptNo4"
                    TBPhoneID4.Focus()
                Case "TBAptNo5"
                    TBPhoneID5.Focus()
                Case "TBAptNo6"
                    TBPhoneID6.Focus()
                Case "TBAptNo7"
                    TBPhoneID7.Focus()
                Case "TBAptNo8"
                    TBPhoneID8.Focus()
                Case "TBAptNo9"
                    TBPhoneID9.Focus()
                Case "TBPhoneID0"
                    TBBlockID0.Focus()
                Case "TBPhoneID1"
                    TBBlockID1.Focus()
                Case "TBPhoneID2"
                    TBBlockID2.Focus()
                Case "TBPhoneID3"
                    TBBlockID3.Focus()
                Case "TBPhoneID4"
                    TBBlockID4.Focus()
                Case "TBPhoneID5"
                    TBBlockID5.Focus()
                Case "TBPhoneID6"
                    TBBlockID6.Focus()
                Case "TBPhoneID7"
                    TBBlockID7.Focus()
                Case "TBPhoneID8"
                    TBBlockID8.Focus()
                Case "TBPhoneID9"
                    TBBlockID9.Focus()
                Case "TBBlockID0"
                    TBAccessCode0.Focus()
                Case "TBBlockID1"
                    TBAccessCode1.Focus()
                Case "TBBlockID2"
                    TBAccessCode2.Focus()
                Case "TBBlockID3"
                    TBAccessCode3.Focus()
                Case "TBBlockID4"
                    TBAccessCode4.Focus()
                Case "TBBlockID5"
                    TBAccessCode5.Focus()
                Case "TBBlockID6"
                    TBAccessCode6.Focus()
                Case "TBBlockID7"
                    TBAccessCode7.Focus()
                Case "TBBlockID8"
                    TBAccessCode8.Focus()
                Case "TBBlockID9"
                    TBAccessCode9.Focus()
                Case "TBAccessCode0"
                    TBName0.Focus()
                Case "TBAccessCode1"
                    TBName1.Focus()
                Case "TBAccessCode2"
                    TBName2.Focus()
                Case "TBAccessCode3"
                    TBName3.Focus()
                Case "TBAccessCode4"
                    TBName4.Focus()
                Case "TBAccessCode5"
                    TBName5.Focus()
                Case "TBAccessCode6"
                    TBName6.Focus()
                Case "TBAccessCode7"
                    TBName7.Focus()
                Case "TBAccessCode8"
                    TBName8.Focus()
                Case "TBAccessCode9"
                    TBName9.Focus()
                ' Name passes to Floor, the last column Right can reach.
                Case "TBName0"
                    TBFloor0.Focus()
                Case "TBName1"
                    TBFloor1.Focus()
                Case "TBName2"
                    TBFloor2.Focus()
                Case "TBName3"
                    TBFloor3.Focus()
                Case "TBName4"
                    TBFloor4.Focus()
                Case "TBName5"
                    TBFloor5.Focus()
                Case "TBName6"
                    TBFloor6.Focus()
                Case "TBName7"
                    TBFloor7.Focus()
                Case "TBName8"
                    TBFloor8.Focus()
                Case "TBName9"
                    TBFloor9.Focus()
            End Select
            ' Refresh runs here without changing the cursor, unlike the Left branch.
            updatedatList()
            UpdateView()
        ElseIf e.KeyCode = Keys.Left Then
            Select Case CType(sender, TextBox).Name
                Case "TBPhoneID0"
                    ' Phone ID steps back to the apartment-number box of the same row, the first
                    ' column.
                    TBAptNo0.Focus()
                Case "TBPhoneID1"
                    TBAptNo1.Focus()
                Case "TBPhoneID2"
                    TBAptNo2.Focus()
                Case "TBPhoneID3"
                    TBAptNo3.Focus()
                Case "TBPhoneID4"
                    TBAptNo4.Focus()
                Case "TBPhoneID5"
                    TBAptNo5.Focus()
                Case "TBPhoneID6"
                    TBAptNo6.Focus()
                Case "TBPhoneID7"
                    TBAptNo7.Focus()
                Case "TBPhoneID8"
                    TBAptNo8.Focus()
                Case "TBPhoneID9"
                    TBAptNo9.Focus()
                Case "TBBlockID0"
                    TBPhoneID0.Focus()
                Case "TBBlockID1"
                    TBPhoneID1.Focus()
                Case "TBBlockID2"
                    TBPhoneID2.Focus()
                Case "TBBlockID3"
                    TBPhoneID3.Focus()
                Case "TBBlockID4"
                    TBPhoneID4.Focus()
                Case "TBBlockID5"
                    TBPhoneID5.Focus()
                Case "TBBlockID6"
                    TBPhoneID6.Focus()
                Case "TBBlockID7"
                    TBPhoneID7.Focus()
                Case "TBBlockID8"
                    TBPhoneID8.Focus()
                Case "TBBlockID9"
                    TBPhoneID9.Focus()
                Case "TBAccessCode0"
                    TBBlockID0.Focus()
                Case "TBAccessCode1"
                    TBBlockID1.Focus()
                Case "TBAccessCode2"
                    TBBlockID2.Focus()
                Case "TBAccessCode3"
                    TBBlockID3.Focus()
                Case "TBAccessCode4"
                    TBBlockID4.Focus()
                Case "TBAccessCode5"
                    TBBlockID5.Focus()
                Case "TBAccessCode6"
                    TBBlockID6.Focus()
                Case "TBAccessCode7"
                    TBBlockID7.Focus()
                Case "TBAccessCode8"
                    TBBlockID8.Focus()
                Case "TBAccessCode9"
                    TBBlockID9.Focus()
                Case "TBName0"
                    TBAccessCode0.Focus()
                Case "TBName1"
                    TBAccessCode1.Focus()
                Case "TBName2"
                    TBAccessCode2.Focus()
                Case "TBName3"
                    TBAccessCode3.Focus()
                Case "TBName4"
                    TBAccessCode4.Focus()
                Case "TBName5"
                    TBAccessCode5.Focus()
                Case "TBName6"
                    TBAccessCode6.Focus()
                Case "TBName7"
                    TBAccessCode7.Focus()
                Case "TBName8"
                    TBAccessCode8.Focus()
                Case "TBName9"
                    TBAccessCode9.Focus()
                ' Floor boxes step back to Name, the column just before them.
                Case "TBFloor0"
                    TBName0.Focus()
                Case "TBFloor1"
                    TBName1.Focus()
                Case "TBFloor2"
                    TBName2.Focus()
                Case "TBFloor3"
                    TBName3.Focus()
                Case "TBFloor4"
                    TBName4.Focus()
                Case "TBFloor5"
                    TBName5.Focus()
                Case "TBFloor6"
                    TBName6.Focus()
                Case "TBFloor7"
                    TBName7.Focus()
                Case "TBFloor8"
                    TBName8.Focus()
                Case "TBFloor9"
                    TBName9.Focus()
            End Select
            ' Only the Left branch shows the wait cursor around the refresh; the other three
            ' branches call the same two methods without it.
            Me.Cursor = Cursors.WaitCursor
            ' Called before UpdateView, in the same order as the other three branches.
            updatedatList()
            UpdateView()
            ' Restores the default cursor once both refresh calls have returned.
            Me.Cursor = Cursors.Default
        End If

    End Sub

#End Region

End Class
