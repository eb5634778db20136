' Event handlers for the main form: menu items that show the license text or call show_reading,
' show_manual and show_credits, a copy-and-paste path for water_comp_dgv, single-choice behavior
' for three checked lists, an acid check against crop needs, and printing of a screen capture of
' the form. The paste path runs from datagrid_KeyDown into PasteUnboundRecords, which writes
' clipboard text cell by cell starting at the current cell. Printing needs Button_p_Click to fill
' mPrintBitMap and create mPrintDocument before the preview raises PrintPage, which draws that
' bitmap. sort_solutions drops repeated rows from output_dgv and orders the rest.
Imports System.IO
Partial Public Class all_forms
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Empties output_dgv, brings the second tab page (index 1) to the front and adds one to
    ''' i_alternative, which is kept outside this method and so counts across clicks.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Me.output_dgv.ClearSelection()
        Me.output_dgv.Rows.Clear()
        Me.TabControl1.SelectedIndex = 1
        i_alternative = i_alternative + 1
    End Sub

    ''' <summary>
    ''' ToolStripMenuItem9 and ToolStripMenuItem13 show this same text, so an edit to the notice has
    ''' to be made in all three handlers.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        MessageBox.Show("Copyright ©2020. Alex Example.  All Rights Reserved. Permission to use this software and its documentation for educational, research, and not-for-profit purposes, without fee and without a signed licensing agreement, is hereby granted, provided that the above copyright notice, this paragraph and the following two paragraphs appear in all copies, modifications, and distributions" + ControlChars.NewLine +
                 "IN NO EVENT SHALL THE AUTHOR BE LIABLE TO ANY PARTY FOR DIRECT, INDIRECT, SPECIAL, INCIDENTAL, OR CONSEQUENTIAL DAMAGES, INCLUDING LOST PROFITS, ARISING OUT OF THE USE OF THIS SOFTWARE AND ITS DOCUMENTATION, EVEN IF THE AUTHOR HAS BEEN ADVISED OF THE POSSIBILITY OF SUCH DAMAGE." +
                 ControlChars.NewLine +
                 "THE AUTHOR SPECIFICALLY DISCLAIMS ANY WARRANTIES, INCLUDING, BUT NOT LIMITED TO, THE IMPLIED WARRANTIES OF MERCHANTABILITY AND FITNESS FOR A PARTICULAR PURPOSE. THE SOFTWARE AND ACCOMPANYING DOCUMENTATION, IF ANY, PROVIDED HEREUNDER IS PROVIDED AS IS. THE AUTHOR HAS NO OBLIGATION TO PROVIDE MAINTENANCE, SUPPORT, UPDATES, ENHANCEMENTS, OR MODIFICATIONS." +
                 ControlChars.NewLine)
    End Sub

    ''' <summary>
    ''' Items 4, 8 and 12 each call show_reading, items 3, 7 and 11 call show_manual, and items 2, 6
    ''' and 10 call show_credits, so the three menus route identically.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        show_reading()
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        show_manual()
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        show_credits()
    End Sub

    Private Sub ToolStripMenuItem9_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem9.Click
        MessageBox.Show("Copyright ©2020. Alex Example.  All Rights Reserved. Permission to use this software and its documentation for educational, research, and not-for-profit purposes, without fee and without a signed licensing agreement, is hereby granted, provided that the above copyright notice, this paragraph and the following two paragraphs appear in all copies, modifications, and distributions" + ControlChars.NewLine +
                 "IN NO EVENT SHALL THE AUTHOR BE LIABLE TO ANY PARTY FOR DIRECT, INDIRECT, SPECIAL, INCIDENTAL, OR CONSEQUENTIAL DAMAGES, INCLUDING LOST PROFITS, ARISING OUT OF THE USE OF THIS SOFTWARE AND ITS DOCUMENTATION, EVEN IF THE AUTHOR HAS BEEN ADVISED OF THE POSSIBILITY OF SUCH DAMAGE." +
                 ControlChars.NewLine +
                 "THE AUTHOR SPECIFICALLY DISCLAIMS ANY WARRANTIES, INCLUDING, BUT NOT LIMITED TO, THE IMPLIED WARRANTIES OF MERCHANTABILITY AND FITNESS FOR A PARTICULAR PURPOSE. THE SOFTWARE AND ACCOMPANYING DOCUMENTATION, IF ANY, PROVIDED HEREUNDER IS PROVIDED AS IS. THE AUTHOR HAS NO OBLIGATION TO PROVIDE MAINTENANCE, SUPPORT, UPDATES, ENHANCEMENTS, OR MODIFICATIONS." +
                 ControlChars.NewLine)
    End Sub

    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem8.Click
        show_reading()
    End Sub

    Private Sub ToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem7.Click
        show_manual()
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        show_credits()
    End Sub

    Private Sub ToolStripMenuItem13_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem13.Click
        MessageBox.Show("Copyright ©2020. Alex Example.  All Rights Reserved. Permission to use this software and its documentation for educational, research, and not-for-profit purposes, without fee and without a signed licensing agreement, is hereby granted, provided that the above copyright notice, this paragraph and the following two paragraphs appear in all copies, modifications, and distributions" + ControlChars.NewLine +
                 "IN NO EVENT SHALL THE AUTHOR BE LIABLE TO ANY PARTY FOR DIRECT, INDIRECT, SPECIAL, INCIDENTAL, OR CONSEQUENTIAL DAMAGES, INCLUDING LOST PROFITS, ARISING OUT OF THE USE OF THIS SOFTWARE AND ITS DOCUMENTATION, EVEN IF THE AUTHOR HAS BEEN ADVISED OF THE POSSIBILITY OF SUCH DAMAGE." +
                 ControlChars.NewLine +
                 "THE AUTHOR SPECIFICALLY DISCLAIMS ANY WARRANTIES, INCLUDING, BUT NOT LIMITED TO, THE IMPLIED WARRANTIES OF MERCHANTABILITY AND FITNESS FOR A PARTICULAR PURPOSE. THE SOFTWARE AND ACCOMPANYING DOCUMENTATION, IF ANY, PROVIDED HEREUNDER IS PROVIDED AS IS. THE AUTHOR HAS NO OBLIGATION TO PROVIDE MAINTENANCE, SUPPORT, UPDATES, ENHANCEMENTS, OR MODIFICATIONS." +
                 ControlChars.NewLine)
    End Sub

    Private Sub ToolStripMenuItem12_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem12.Click
        show_reading()
    End Sub

    Private Sub ToolStripMenuItem11_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem11.Click
        show_manual()
    End Sub

    Private Sub ToolStripMenuItem10_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem10.Click
        show_credits()
    End Sub

    ''' <summary>
    ''' Ctrl+C puts the grid's selected cells on the clipboard in the formats GetClipboardContent
    ''' builds and marks the key handled. Ctrl+V leaves the key unhandled and fills cells through
    ''' PasteUnboundRecords. Any exception in either path is caught and dropped, so a failed copy or
    ''' paste shows nothing to the user.
    ''' </summary>
    Private Sub datagrid_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles water_comp_dgv.KeyDown
        Try
            ' The comparison binds before And, so the test is Control held together with the key
            ' being C, using Boolean And.
            If e.Control And e.KeyCode = Keys.C Then
                Dim dataObj As Object = Me.water_comp_dgv.GetClipboardContent()
                System.Windows.Forms.Clipboard.SetDataObject(dataObj)
                e.Handled = True
            ElseIf e.Control And e.KeyCode = Keys.V Then
                PasteUnboundRecords()
                'We are pasting something
            End If
        Catch ex As Exception
        End Try
    End Sub

    ' Under Mono the Control key alone, or a click on the current cell, starts editing the cell,
    ' whose box then takes Ctrl+C and Ctrl+V. Edits start here only from a key pressed without
    ' Control, as EditOnKeystroke means, so datagrid_KeyDown gets them.
    Private Sub water_comp_dgv_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles water_comp_dgv.CellBeginEdit
        e.Cancel = (Control.ModifierKeys And Keys.Control) <> 0 OrElse Control.MouseButtons <> MouseButtons.None
    End Sub

    ''' <summary>
    ''' Takes clipboard text as CRLF-separated rows of tab-separated values and writes them from the
    ''' current cell rightward and downward. No current row or cell means row or column 0. Values
    ''' past the last column are dropped, and rows past the grid's end are appended. For example, at
    ''' row 2, column 1 of a four-column grid with three rows, "a&lt;tab&gt;b&lt;tab&gt;c CRLF d
    ''' CRLF" fills row 2 columns 1 to 3 with a, b and c. It then adds a new row holding d in column
    ''' 1 and nothing elsewhere.
    ''' </summary>
    Private Sub PasteUnboundRecords()
        Try
            ' Text copied with only LF line breaks stays one row, since the split is on CRLF
            ' alone.
            Dim rows As String() = Clipboard.GetText(TextDataFormat.Text).Split(New String() {"" & vbCr & vbLf & ""}, StringSplitOptions.None)
            Dim rowIndex = If(Me.water_comp_dgv.CurrentRow IsNot Nothing, Me.water_comp_dgv.CurrentRow.Index, 0)
            Dim colIndex = If(Me.water_comp_dgv.CurrentCell IsNot Nothing, Me.water_comp_dgv.CurrentCell.ColumnIndex, 0)
            Dim numCols = Me.water_comp_dgv.Columns.Count
            ' Switching this off removes the blank new-row line, so Rows.Count in the test below
            ' counts only data rows. Nothing here turns it back on.
            Me.water_comp_dgv.AllowUserToAddRows = False

            For i As Integer = 0 To rows.Length - 1
                ' A trailing CRLF leaves an empty last piece, which is skipped. An empty line
                ' anywhere else is still written as a single empty value at colIndex.
                If i = rows.Length - 1 Then
                    If String.IsNullOrEmpty(rows(i)) Then
                        Exit For
                    End If
                End If

                Dim vals As String() = rows(i).Split(New String() {vbTab}, StringSplitOptions.None)

                If colIndex + vals.Length > Me.water_comp_dgv.Columns.Count Then
                    For w As Integer = 0 To colIndex + vals.Length - numCols - 1
                        If w = rows.Length - 1 Then
                            Exit For
                        End If
                    Next
                End If


                ' An existing row gets only the cells its values reach; cells to the left of
                ' colIndex and past the last value keep their contents.
                If Me.water_comp_dgv.Rows.Count > rowIndex + i Then
                    For j As Integer = 0 To vals.Length - 1
                        If colIndex + j <= Me.water_comp_dgv.Columns.Count - 1 Then
                            Me.water_comp_dgv.Rows(rowIndex + i).Cells(colIndex + j).Value = vals(j)
                        End If
                    Next

                Else
                    ' A new row is built as a full-width array whose unreached slots stay Nothing,
                    ' so its cells left of colIndex and past the last value start empty.
                    Dim row As String() = New String(Me.water_comp_dgv.Columns.Count - 1) {}
                    For j As Integer = colIndex To Me.water_comp_dgv.Columns.Count - 1
                        If vals.Length > j - colIndex Then
                            row(j) = vals(j - colIndex)
                        End If
                    Next
                    Me.water_comp_dgv.Rows.Add(row)
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens results.txt from the process's current directory, as CurDir reports it, in a new
    ''' non-modal window with a scrolling text box. A missing or locked file makes the StreamReader
    ''' throw before the window is shown, and nothing here catches it.
    ''' </summary>
    Private Sub Button6c_Click_1(sender As Object, e As EventArgs)
        Dim txt As TextBox = New TextBox With {
            .Multiline = True,
            .ScrollBars = ScrollBars.Vertical,
            .Dock = DockStyle.Fill
        }
        Dim frm As Form = New Form
        frm.Controls.Add(txt)
        Dim fname As String
        Dim objreader As StreamReader
        fname = CurDir() & "\results.txt"

        ' read file contents
        ' in the text box
        objreader = New StreamReader(fname)
        txt.Text = objreader.ReadToEnd()
        objreader.Close()
        objreader.Dispose()

        ' set text file name
        ' in form title and
        ' show form
        frm.Text = Path.GetFileName(fname)
        frm.Show()

        ' set focus to text box
        ' and remove selection
        txt.Focus()
        txt.Select(txt.Text.Length, 0)
    End Sub
    ' "print" the image by drawing
    ' it in print preview document
    Private Sub m_PrintDocument_PrintPage(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs) Handles mPrintDocument.PrintPage
        ' The bitmap is centred inside the margins using integer division. For margins starting at
        ' X 100 and 900 wide, with a bitmap 800 wide, ptX is 100 + 100 \ 2 = 150. A bitmap larger
        ' than the margins gives a smaller or negative offset and extends past them, as nothing
        ' resizes it here.
        Dim ptX As Integer = e.MarginBounds.X + (e.MarginBounds.Width - mPrintBitMap.Width) \ 2
        Dim ptY As Integer = e.MarginBounds.Y + (e.MarginBounds.Height - mPrintBitMap.Height) \ 2
        e.Graphics.DrawImage(mPrintBitMap, ptX, ptY)

        ' no multipage support
        e.HasMorePages = False
    End Sub
    ''' <summary>
    ''' Removes each row of output_dgv whose columns 0 to 12 match, as strings, those of an earlier
    ''' row, keeping the earliest one, then sorts what remains by column 17 ascending. The last grid
    ''' row is left out of the comparison. Every compared cell must hold a value, since ToString on
    ''' Nothing throws.
    ''' </summary>
    Private Sub sort_solutions()
        Dim n As Integer = output_dgv.Rows.Count - 1
        Dim i As Integer = 0
        Do While i < n - 1
            ' j runs downward, so removing row j shifts no row still waiting to be compared with
            ' row i, and n shrinks with each removal. With n = 4 and rows 0 and 3 equal, i = 0
            ' removes row 3 and n becomes 3, so i = 1 is the last pass.
            For j As Integer = n - 1 To i + 1 Step -1
                If output_dgv.Rows(i).Cells(0).Value.ToString = output_dgv.Rows(j).Cells(0).Value.ToString And
                    output_dgv.Rows(i).Cells(1).Value.ToString = output_dgv.Rows(j).Cells(1).Value.ToString And
                    output_dgv.Rows(i).Cells(2).Value.ToString = output_dgv.Rows(j).Cells(2).Value.ToString And
                    output_dgv.Rows(i).Cells(3).Value.ToString = output_dgv.Rows(j).Cells(3).Value.ToString And
                    output_dgv.Rows(i).Cells(4).Value.ToString = output_dgv.Rows(j).Cells(4).Value.ToString And
                    output_dgv.Rows(i).Cells(5).Value.ToString = output_dgv.Rows(j).Cells(5).Value.ToString And
                    output_dgv.Rows(i).Cells(6).Value.ToString = output_dgv.Rows(j).Cells(6).Value.ToString And
                    output_dgv.Rows(i).Cells(7).Value.ToString = output_dgv.Rows(j).Cells(7).Value.ToString And
                    output_dgv.Rows(i).Cells(8).Value.ToString = output_dgv.Rows(j).Cells(8).Value.ToString And
                    output_dgv.Rows(i).Cells(9).Value.ToString = output_dgv.Rows(j).Cells(9).Value.ToString And
                    output_dgv.Rows(i).Cells(10).Value.ToString = output_dgv.Rows(j).Cells(10).Value.ToString And
                    output_dgv.Rows(i).Cells(11).Value.ToString = output_dgv.Rows(j).Cells(11).Value.ToString And
                    output_dgv.Rows(i).Cells(12).Value.ToString = output_dgv.Rows(j).Cells(12).Value.ToString Then
                    output_dgv.Rows.Remove(output_dgv.Rows(j))
                    n = n - 1
                End If
            Next
            i = i + 1
        Loop
        ' Removal happens before sorting, so which copy of a duplicate survives follows the grid's
        ' earlier order, not column 17.
        Me.output_dgv.Sort(output_dgv.Columns(17), System.ComponentModel.ListSortDirection.Ascending)
    End Sub
    ''' <summary>
    ''' Checks, for each acid, whether the nutrient it would add through the irrigation water stays
    ''' under the crop's need, then reports all results in one message. The N and P needs come from
    ''' row 0 of NPK_dgv, columns 2 and 3, and the S need from fertilizer_1.sulfur at index 2. The
    ''' water's HCO3 and column 7 values come from row 0 of water_comp_dgv. An empty water cell
    ''' makes ToString throw, and nothing here catches it.
    ''' </summary>
    Private Sub Button2c_Click_1(sender As Object, e As EventArgs) Handles Button2c.Click
        Dim N_sol, P_sol, S_sol As Single
        Dim i As Integer
        Dim okies(4) As Boolean
        Dim acid_status(4) As String
        Dim note As String
        Dim s_acid As Integer = 2
        N_sol = NPK_dgv.Item(2, 0).Value
        P_sol = NPK_dgv.Item(3, 0).Value
        S_sol = fertilizer_1.sulfur(s_acid)
        Dim hco3_irr As Single = CDbl(Me.water_comp_dgv.Item(2, 0).Value.ToString)
        Dim ca_irr As Single = CDbl(Me.water_comp_dgv.Item(7, 0).Value.ToString)
        ' Each acid brings (HCO3 - 0.5) × its nutrient per meq × irrigation depth. For example,
        ' HCO3 3.5 and depth 10 give 3 × 0.016 × 10 = 0.48 of S here, 0.42 of N for NO3H and
        ' 3 × 0.031 / 3 × 10 = 0.31 of P for PO4H3. An HCO3 below 0.5 makes all three negative.
        Dim SO4H2 As Single = (hco3_irr - 0.5) * 0.016 * Me.irrigation_nad.Value
        Dim NO3H As Single = (hco3_irr - 0.5) * 0.014 * Me.irrigation_nad.Value
        Dim PO4H3 As Single = (hco3_irr - 0.5) * 0.031 / 3 * Me.irrigation_nad.Value
        ' The note vs(147) is added when the column 7 value is above zero or item index 3 of
        ' Option_NPK_clb is selected; otherwise the message ends with an empty line.
        If ca_irr > 0 Or Me.Option_NPK_clb.SelectedIndex = 3 Then note = vs(147) Else note = ""
        ' Each acid's nutrient is checked against the crop's need of it; the P check sets slots 1
        ' and 2 together.
        If SO4H2 < S_sol Then okies(4) = True Else okies(4) = False
        If NO3H < N_sol Then okies(3) = True Else okies(3) = False
        If PO4H3 < P_sol Then
            okies(2) = True
            okies(1) = True
        Else
            okies(1) = False
            okies(2) = False
        End If

        ' The message reports slots 1, 3 and 4, and HCl as ok in every case. The tests are strict,
        ' so an amount equal to the need is reported not ok.
        For i = 1 To 4
            If okies(i) = True Then
                acid_status(i) = "ok"
            Else
                acid_status(i) = "not ok"
            End If
        Next i
        MsgBox("PO4H3 " + acid_status(1) + " , NO3H " + acid_status(3) + " ,  SO4H2 " + acid_status(4) + " , HCl ok" + Environment.NewLine + note)
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Process.Start("https://agronomy-blog.example")
    End Sub

    ''' <summary>
    ''' Makes the checked list act as a single choice: the selected item is checked and every other
    ''' item unchecked, so with no selection (index -1) all items end unchecked.
    ''' </summary>
    Private Sub OPTION_NPK_clb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Option_NPK_clb.SelectedIndexChanged
        Dim a As Integer
        Dim i_s As Integer
        i_s = Option_NPK_clb.SelectedIndex
        For a = 0 To Option_NPK_clb.Items.Count - 1
            If a <> i_s Then
                Option_NPK_clb.SetItemChecked(a, False)
            Else
                Option_NPK_clb.SetItemChecked(i_s, True)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Applies the same single-choice rule as Option_NPK_clb to acid_clb.
    ''' </summary>
    Private Sub acid_clb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles acid_clb.SelectedIndexChanged
        Dim a As Integer
        Dim i_s As Integer
        i_s = acid_clb.SelectedIndex
        For a = 0 To acid_clb.Items.Count - 1
            If a <> i_s Then
                acid_clb.SetItemChecked(a, False)
            Else
                acid_clb.SetItemChecked(i_s, True)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Applies the same single-choice rule, except that while P_soil and K_soil are both 0, only
    ''' item 3 may stay chosen.
    ''' </summary>
    Private Sub strat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles strat.SelectedIndexChanged
        Dim a As Integer
        Dim i_s As Integer
        i_s = strat.SelectedIndex
        Do
            For a = 0 To strat.Items.Count - 1
                If a <> i_s Then
                    strat.SetItemChecked(a, False)
                Else
                    strat.SetItemChecked(i_s, True)
                End If
            Next
            ' Setting SelectedIndex to 3 raises this handler again, and that call checks item 3
            ' alone. The loop then reapplies the rule with i_s = 3 and exits, since the test now
            ' fails.
            If P_soil.Value = 0 And K_soil.Value = 0 And i_s <> 3 Then
                i_s = 3
                strat.SelectedIndex = 3
            Else
                Exit Do
            End If
        Loop
    End Sub


    Private Sub Button4_Click_2(sender As Object, e As EventArgs) Handles Button4.Click
        ' Closes the application and starts a new instance, so every value entered in the form is
        ' lost.
        Application.Restart()
    End Sub

    Private Sub Button_p_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button_p.Click

        ' The capture is the form's size, taken from its top-left corner; the last one is freed.
        If mPrintBitMap IsNot Nothing Then mPrintBitMap.Dispose()
        mPrintBitMap = New Bitmap(Me.Width, Me.Height)
        ' Mono's DrawToBitmap paints the form's background alone, without its controls, so the
        ' window is copied from the screen as the user sees it: the part of the window that is on
        ' the screen, as Mono's copy fails on any part that is not.
        Using capture = Graphics.FromImage(mPrintBitMap)
            ' Only the window's on-screen part is copied, placed at its offset from the window's
            ' corner. A form at Left -100 on a screen starting at 0 gives shown.X 0 and
            ' destination X 100, so the bitmap's leftmost 100 pixels stay blank.
            Dim shown = Rectangle.Intersect(Bounds, Screen.FromControl(Me).Bounds)
            capture.CopyFromScreen(shown.X, shown.Y, shown.X - Left, shown.Y - Top, shown.Size)
        End Using

        ' A new PrintDocument is made on each click. Because the PrintPage handler is attached
        ' through Handles, assigning the WithEvents field moves that handler to the new document.
        ' Margins are in hundredths of an inch, so the top margin becomes 4 inches, and PrintPage
        ' centres the image within the resulting margin bounds.
        mPrintDocument = New Printing.PrintDocument()
        mPrintDocument.DefaultPageSettings.Landscape = True
        mPrintDocument.DefaultPageSettings.Margins.Top = 400
        ' set print document to be previewed
        PrintPreviewDialog1.Document = mPrintDocument
        ' ShowDialog blocks until the preview closes, and the preview raises PrintPage to draw
        ' mPrintBitMap.
        PrintPreviewDialog1.ShowDialog()

    End Sub
End Class
