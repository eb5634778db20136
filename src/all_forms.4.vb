Imports System.IO
Imports System.Environment
Imports System.Diagnostics
Imports System.Text

Partial Public Class all_forms
    Inherits System.Windows.Forms.Form

    ' counter variables for two last tabs

    Private Sub write_csv_first()

        ' writes a csv file with crops, alternatives and general info at the beginning
        ' we DO NOT YET write on output.csv (this will be done after each alternative, coding this in another subroutine)

        Dim s_value As String
        Dim soil_type As String

        ' The path follows the current directory, not the program folder. StreamWriter without
        ' append replaces any existing output.csv.
        Dim rootname As String = CurDir() & "\output.csv"   ' to make address compatible with all computers
        Using writeFile = New StreamWriter(rootname)
            ''''''''''''''''''''' general info for model run'''''''''''''''''
            Dim dateandtime As Date
            ' The long date string is converted back to a Date, so the time of day is dropped and
            ' the written form follows the default Date format.
            dateandtime = Date.Now.ToLongDateString
            ''''''''' define soil type
            If (soilless_cb.Checked = True) Then
                soil_type = vs(114)
            Else
                soil_type = vs(9)
            End If

            '' write the heading of the file with date of simulation
            s_value = "FertiliCalc_Fertigate_v_1.2"
            writeFile.WriteLine(s_value)
            s_value = ""
            writeFile.WriteLine(s_value)

            ' At the beginning write a line containing the date.
            s_value = vs(8) & "," & dateandtime
            writeFile.WriteLine(s_value)
            s_value = ""
            writeFile.WriteLine(s_value)

            s_value = "*** " & soil_type
            writeFile.WriteLine(s_value)
            s_value = ""
            writeFile.WriteLine(s_value)

            i = 2
            ' The rotation's crop is the last grid row, row 0 when one crop is grown. This also
            ' leaves the field i at 2 unless the soil block below sets it to 0.
            y(i) = Me.Crop_info.Item(1, Crop_info.RowCount - 1).Value.ToString
            s_value = crop_name(2) & "," & vs(10) & "  " & y(2) & " " & vs(81)
            writeFile.WriteLine(s_value)
            s_value = ""
            writeFile.WriteLine(s_value)


            '''''' info about soil
            If (soilless_cb.Checked <> True) Then
                i = 0
                P_conc_soil = factor_option_P(P_method_cb.SelectedIndex) * Me.P_soil.Value
                som = Me.OrgMat.Value
                s_value = "*** " & vs(12)
                writeFile.WriteLine(s_value)
                s_value = ""
                writeFile.WriteLine(s_value)

                Dim P_val_str1, P_val_str2, P_val_str3 As String
                ' A zero value stands for no analysis, and vs(13) is written in its place. Str
                ' adds a leading space for positive numbers, so 12 becomes " 12".
                If (P_conc_soil <> 0) Then
                    P_val_str1 = Str(Me.P_soil.Value)
                Else
                    P_val_str1 = vs(13)
                End If
                ' K_conc_soil is not set in this method; it holds the value stored by
                ' Button2_Click, which calls this method only after setting it.
                If (K_conc_soil <> 0) Then
                    P_val_str2 = Str(Me.K_soil.Value)
                Else
                    P_val_str2 = vs(13)
                End If
                If (som <> 0) Then
                    P_val_str3 = Str(som)
                Else
                    P_val_str3 = vs(13)
                End If

                s_value = vs(14) & " " & P_val_str1
                writeFile.WriteLine(s_value)
                s_value = ""
                writeFile.WriteLine(s_value)
                s_value = vs(15) & " " & P_val_str2
                writeFile.WriteLine(s_value)
                s_value = ""
                writeFile.WriteLine(s_value)
                s_value = vs(16) & " " & P_val_str3
                writeFile.WriteLine(s_value)
                s_value = ""
                writeFile.WriteLine(s_value)

                ' SelectedIndex is 0-based while soil_textures is read from 1; no selection gives
                ' index 0.
                n_type_soil = (Me.soil_type_num_cb.SelectedIndex + 1)
                If (P_conc_soil <> 0) Then
                    ' soil_analysis is only ever set to True here, never back to False.
                    soil_analysis = True
                End If

                '' write info
                s_value = vs(17) & "  " & soil_textures(n_type_soil)
                writeFile.WriteLine(s_value)
                s_value = ""
                writeFile.WriteLine(s_value)
                writeFile.WriteLine(s_value)

                ''''''''' Write info on Residues and Straw burning
                '' as this is write once, IT WILL NOT WORK FOR A 2-YEAR ROTATION WHEN 2nd CROP STRATEGY IS DIFFERENT FROM 1st CROP. COMPLEX
                '' IT WILL WORK FOR SAME CROP OR SAME STRATEGY ANYHOW
                ''
                ''''''''''''' Start writing the straw management option. Grab along write options also for all the rest

                '' at the beginning, before the first crop block, write on one line how crop residues are to be handled.

                s_value = "*** " & vs(22)
                writeFile.WriteLine(s_value)
                s_value = ""
                writeFile.WriteLine(s_value)

                ' The offset maps the strategy index onto vs(18) to vs(21), the same strings
                ' Button2_Click stores in tillage_op; for example SelectedIndex 2 gives vs(20).
                s_value = vs(23) & "  " & vs(17 + strat.SelectedIndex + 1)
                writeFile.WriteLine(s_value)
                tillage = 0
                Dim s_str1 As String

                If (Me.CheckBox1.Checked = True) Then
                    tillage = 1
                    s_str1 = vs(24)
                Else
                    s_str1 = vs(25)
                End If
                writeFile.WriteLine(s_str1)
            End If


            ' blank line
            writeFile.WriteLine("")
            writeFile.WriteLine("")
        End Using

    End Sub

    Private Sub write_csv()

        ' Same path as write_csv_first, which truncates the file; this method only appends, so
        ' write_csv_first must run first for the report to start with its heading.
        Dim rootname As String = CurDir() & "\output.csv"
        Dim separator As String = ","
        Dim sb = New StringBuilder()
        Dim nodata = ""

        'changed using block for not writing last part on item
        Using sw1 = New StreamWriter(rootname, True)
            'insert data for fertigated Alternative
            sw1.WriteLine("")  ' jump line
            ' Str adds a leading space, so alternative 3 is written with two spaces after the
            ' label.
            sw1.WriteLine(vs(154) & " " & Str(i_alternative))
            sw1.WriteLine("")  ' jump line
            sw1.WriteLine(vs(110) & " " & (dilution_factor_nad.Value))   'df
            sw1.WriteLine("")
            nodata = "***  " & vs(74)
            sw1.WriteLine(nodata)
            sw1.WriteLine("")

        End Using


        ''''''''''''''''''''''''''''''''''''' LOOP for WRITING crops '''''''''''''''''''''''''''''''''''''''''''''

        For j As Integer = -1 To output_dgv.Rows.Count - 2
            Dim myarray(0 To (output_dgv.Columns.Count - 1)) As String

            'heading
            If (j.Equals(-1)) Then
                ' Declared with As Integer, this i is a new loop variable and leaves the field i
                ' unchanged.
                For i As Integer = 0 To (output_dgv.Columns.Count - 2)
                    myarray(i) = output_dgv.Columns(i).HeaderText
                Next i
                sb.AppendLine(String.Join(separator, myarray))
            Else
                For k As Integer = 0 To (output_dgv.Columns.Count - 2)

                    If (output_dgv.Rows(j).IsNewRow = False) Then

                        If (output_dgv.Item(k, j).Value Is Nothing) Then
                            myarray(k) = nodata
                        Else
                            myarray(k) = output_dgv.Item(k, j).Value.ToString()
                        End If
                    End If

                Next k
                If (output_dgv.Rows(j).IsNewRow = False) Then
                    sb.AppendLine(String.Join(separator, myarray))
                End If

            End If
        Next j
        ' The StreamWriter above is disposed before this call, so output.csv is no longer held
        ' open when AppendAllText reopens it to add the table.
        File.AppendAllText(rootname, sb.ToString())

        ''''''''''''''''''''''''''''''''''''' END LOOP for WRITING crops '''''''''''''''''''''''''''''''''''''''''''''

    End Sub


    Private Sub show_reading()

        ' write into a file

        Dim data() As Byte = My.Resources.reading

        ' FileMode.Create truncates an existing test.pdf and throws IOException if another process
        ' still holds the file open.
        Using fs As New FileStream("test.pdf", FileMode.Create)
            fs.Write(data, 0, data.Length)
        End Using

        ' The relative name resolves against the current directory, and the file opens with the
        ' program the shell associates with it.
        open_document("test.pdf")

    End Sub

    Private Sub open_document(fname As String)
        Try
            Process.Start(fname)
        Catch ex As System.ComponentModel.Win32Exception
            ' Mono 6.8 finds xdg-open for a document but never runs it, so it is called here.
            Process.Start("xdg-open", fname)
        End Try
    End Sub

    Private Sub show_manual()

        ' write into a file

        Dim data() As Byte = My.Resources.manual
        Using fs As New FileStream("test1.pdf", FileMode.Create)
            fs.Write(data, 0, data.Length)
        End Using

        open_document("test1.pdf")

    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Restart starts a new instance, so all fields and grids return to their initial state.
        Application.Restart()
    End Sub

    Private Sub Button4c_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4c.Click
        Application.Restart()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Process.Start("https://agro-tools.example")
    End Sub

    Private Sub show_credits()
        Dim strcred1 As String = "* Brinley T., Ostrander K., Harwick P.D., Calloway R. (2016) Fertilization with phosphorus, potassium and other nutrients. Chapter 26"
        Dim strcred2 As String = "* Brinley T., Ostrander K., Harwick P.D. (2016) Fertilizers. Chapter 23"
        Dim strcred3 As String = "* Ostrander K., Brinley T., Calloway R., Harwick P.D. (2016) Nitrogen fertilization II: Fertilizer requirements.  Chapter 25"
        Dim strcred4 As String = "*  Harwick P.D.,Ostrander K., Brinley T.(2016) Fertigation.  Chapter 27"
        Dim str2 As String = " In : Harwick & Dunmore, 2016. Principles of Agronomy for Sustainable Agriculture. Springer"
        Dim credits As String = vs(7) & "  "
        Dim direc As String = "Developed by P.D. Harwick, S. Pemberton, G. Whitcombe 2019. Example Agronomy Institute & Example University"

        Dim message As String = strcred1 & Environment.NewLine & strcred2 & Environment.NewLine & strcred3 & Environment.NewLine & strcred4
        Dim THISTEXT As String = message & Environment.NewLine & Environment.NewLine & str2 & Environment.NewLine & Environment.NewLine & direc
        MessageBox.Show(THISTEXT, credits)
    End Sub

    Private Sub Crop_info_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        'do nothing
        Dim index_row As Integer = e.RowIndex
        Dim index_col As Integer = e.ColumnIndex

    End Sub

    Private Sub Button1d_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1d.Click
        Dim n_harv_str, P_harv_str, k_harv_str As String

        Dim zeros = "0"
        Dim string1 As String = ""
        Dim ncrop As Integer
        Dim hi_est_f, myfres_est_f As Single

        If (ComboBox1.SelectedIndex <> -1) Then
            ' Incremented before the lookup, so the first added crop goes to slot 1. Soilless keeps
            ' one crop, so each one it adds goes to slot 1 before the move below.
            If (Me.soilless_cb.Checked = True) Then i_n_rotation = 0
            i_n_rotation = i_n_rotation + 1 'add another crop to previously selected ones

            For ncrop = 1 To n_crops
                ' If several names match, the last one wins; if none matches, the slot keeps its
                ' previous values and hi_est_f and myfres_est_f stay 0.
                If (name_crop(ncrop) = ComboBox1.SelectedItem) Then
                    n_harv(i_n_rotation) = n_h(ncrop)
                    P_harv(i_n_rotation) = p_h(ncrop)
                    k_harv(i_n_rotation) = k_h(ncrop)
                    n_res(i_n_rotation) = n_r(ncrop)
                    P_res(i_n_rotation) = p_r(ncrop)
                    k_res(i_n_rotation) = k_r(ncrop)

                    ca_harv(i_n_rotation) = ca_h(ncrop) ' tests 13/Oct/2012
                    mg_harv(i_n_rotation) = mg_h(ncrop)
                    s_harv(i_n_rotation) = s_h(ncrop)
                    ca_res(i_n_rotation) = ca_r(ncrop)
                    mg_res(i_n_rotation) = mg_r(ncrop)
                    s_res(i_n_rotation) = s_r(ncrop)


                    '' available for interface with reading
                    hi_est_f = hi_est(ncrop)
                    myfres_est_f = fres_est(ncrop)

                    n_fix_c(i_n_rotation) = N_fix_code(ncrop)
                    ' can nitrogen be fixed?
                    n_n(i_n_rotation) = N_min(ncrop)
                    n_x(i_n_rotation) = N_max(ncrop)

                    If (n_n(i_n_rotation) = 0) Then
                        n_n(i_n_rotation) = n_harv(i_n_rotation)
                        n_x(i_n_rotation) = n_harv(i_n_rotation)
                    End If
                    'type of crop for rotation
                    crop_type(i_n_rotation) = type_crop(ncrop)
                    crop_name(i_n_rotation) = name_crop(ncrop)
                    'dry matter
                    dmh(i_n_rotation) = dm_h(ncrop)
                    dmr(i_n_rotation) = dm_r(ncrop)


                End If
            Next

            'convert to string for printing
            n_harv_str = n_harv(i_n_rotation)

            P_harv_str = P_harv(i_n_rotation)
            k_harv_str = k_harv(i_n_rotation)

            ' Complicated trick for tables to behave in ms visual basic
            Crop_info.Rows.Add(ComboBox1.SelectedItem, zeros, zeros, Str(hi_est_f), Str(myfres_est_f), FormatNumber(n_harv_str, 2, TriState.True, , ), FormatNumber(P_harv_str, 2, TriState.True, , ), FormatNumber(k_harv_str, 2, TriState.True, , ))

            ' In soilless mode the grid is rebuilt with a placeholder row from vs(113) followed by
            ' the chosen crop, so only the most recent crop stays in the grid.
            If (Me.soilless_cb.Checked = True) Then
                Crop_info.Rows.Clear()
                Crop_info.Refresh()

                Crop_info.Rows.Add(vs(113), zeros, string1, zeros, zeros, zeros, zeros, zeros) ' we fill in soilless crop data here
                Crop_info.Rows.Add(ComboBox1.SelectedItem, zeros, string1, Str(hi_est_f), Str(myfres_est_f), FormatNumber(n_harv_str, 2, TriState.True, , ), FormatNumber(P_harv_str, 2, TriState.True, , ), FormatNumber(k_harv_str, 2, TriState.True, , ))

                ''' move other crops to third row in Crop_info table
                ''' crops relocation in rotation for soilless case
                ''' source: crop=1. destination: n=2
                n_harv(2) = n_harv(1)
                P_harv(2) = P_harv(1)
                k_harv(2) = k_harv(1)
                n_res(2) = n_res(1)
                P_res(2) = P_res(1)
                k_res(2) = k_res(1)


                ca_harv(2) = ca_harv(1) ' tests 13/Oct/2012
                mg_harv(2) = mg_harv(1)
                s_harv(2) = s_harv(1)
                ca_res(2) = ca_res(1)
                mg_res(2) = mg_res(1)
                s_res(2) = s_res(1)


                n_fix_c(2) = n_fix_c(1)
                ' can nitrogen be fixed?
                n_n(2) = n_n(1)
                n_x(2) = n_x(1)

                'type of crop for rotation
                crop_type(2) = crop_type(1)
                crop_name(2) = crop_name(1)

                'dry matter
                dmh(2) = dmh(1)
                dmr(2) = dmr(1)

                ''''''  crops relocation in rotation for soilless case
                ' bring data of row 0 to first row. Leave space for new crop
                n_harv(1) = n_harv(0)
                P_harv(1) = P_harv(0)
                k_harv(1) = k_harv(0)
                n_res(1) = n_res(0)
                P_res(1) = P_res(0)
                k_res(1) = k_res(0)

                ca_harv(1) = ca_harv(0) ' tests 13/Oct/2012
                mg_harv(1) = mg_harv(0)
                s_harv(1) = s_harv(0)
                ca_res(1) = ca_res(0)
                mg_res(1) = mg_res(0)
                s_res(1) = s_res(0)

                n_fix_c(1) = n_fix_c(0)
                'can nitrogen be fixed?
                n_n(1) = n_n(0)
                n_x(1) = n_x(0)

                'type of crop for rotation

                crop_type(1) = crop_type(0)
                crop_name(1) = crop_name(0)
                'dry matter

                dmh(1) = dmh(0)
                dmr(1) = dmr(0)

            End If


        End If


    End Sub

    Private Sub combobox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        'MAKE LIST OF CROPS EMPTY

        ListBox3.Items.Clear()

        Dim k As Integer
        ' After Exit For, k holds the matching index; when nothing matches, k is n_crops + 1.
        For k = 1 To n_crops
            If (name_crop(k) = ComboBox1.SelectedItem) Then
                Exit For
            End If
        Next
        ListBox3.Items.Add(latin_name(k))
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        'hardcode for the time being....
        Dim tillage_op(4) As String
        Dim n_crop_yr As Integer

        ' One grid row means one crop: its data is copied into slot 2 so both rotation years use
        ' the same crop.
        If (Crop_info.RowCount = 1) Then
            n_crop_yr = 1
            n_harv(2) = n_harv(1)
            P_harv(2) = P_harv(1)
            k_harv(2) = k_harv(1)
            n_res(2) = n_res(1)
            P_res(2) = P_res(1)
            k_res(2) = k_res(1)

            ca_harv(2) = ca_harv(1) ' tests 13/Oct/2012
            mg_harv(2) = mg_harv(1)
            s_harv(2) = s_harv(1)
            ca_res(2) = ca_res(1)
            mg_res(2) = mg_res(1)
            s_res(2) = s_res(1)

            n_fix_c(2) = n_fix_c(1)
            ' can nitrogen be fixed?
            n_n(2) = n_n(1)
            n_x(2) = n_x(1)

            'type of crop for rotation
            crop_type(2) = crop_type(1)
            crop_name(2) = crop_name(1)

            'dry matter
            dmh(2) = dmh(1)
            dmr(2) = dmr(1)


        Else
            n_crop_yr = 2

        End If

        n_rotation = 2

        ' Here i is the field, so after the loop it equals n_crop_yr + 1. Grid row i - 1 fills
        ' slot i; each cell must hold numeric text, since it is converted to Single implicitly.
        For i = 1 To n_crop_yr
            y(i) = Me.Crop_info.Item(1, i - 1).Value.ToString
            h_i(i) = Me.Crop_info.Item(3, i - 1).Value.ToString
            fres(i) = Me.Crop_info.Item(4, i - 1).Value.ToString
            n_harv(i) = Me.Crop_info.Item(5, i - 1).Value.ToString
            P_harv(i) = Me.Crop_info.Item(6, i - 1).Value.ToString
            k_harv(i) = Me.Crop_info.Item(7, i - 1).Value.ToString

        Next

        ' The copy at the top ran before the grid was read, so the values read from row 0 are
        ' copied again here to keep year 2 equal to year 1 for a single crop.
        If (n_crop_yr = 1) Then
            y(2) = y(1)
            h_i(2) = h_i(1)
            fres(2) = fres(1)
            n_harv(2) = n_harv(1)
            P_harv(2) = P_harv(1)
            k_harv(2) = k_harv(1)

        End If


        ' if not soilless ... Read the information from the interface
        If (Me.soilless_cb.Checked <> True) Then
            ''''''''''''''''''''''''' burnt?

            i = 0
            For Each dgvR1 As DataGridViewRow In Crop_info.Rows
                i += 1
                Dim Cell As DataGridViewCheckBoxCell = CType(dgvR1.Cells(Check_burn.Name), DataGridViewCheckBoxCell)
                ' The Nothing check covers unchecked cells. Grid row 0 maps to burning(1). A box
                ' cleared after an earlier run sets its slot back to 0.
                If Not Cell.Value Is Nothing AndAlso Cell.Value = True Then
                    burning(i) = 1
                Else
                    burning(i) = 0
                End If
            Next

            'everything automatic P_method default combobox value is 0

            P_conc_soil = factor_option_P(P_method_cb.SelectedIndex) * Me.P_soil.Value

            K_conc_soil = Me.K_soil.Value

            som = Me.OrgMat.Value

            Dim val_str1, val_str2, val_str3 As String
            If (P_conc_soil <> 0) Then
                val_str1 = Str(Me.P_soil.Value)
            Else
                val_str1 = vs(13)
            End If

            If (K_conc_soil <> 0) Then
                val_str2 = Str(K_conc_soil)
            Else
                val_str2 = vs(13)
            End If

            If (som <> 0) Then
                val_str3 = Str(som)
            Else
                val_str3 = vs(13)
            End If

            n_type_soil = (Me.soil_type_num_cb.SelectedIndex + 1)


            If (P_conc_soil <> 0) Then
                soil_analysis = True
            End If

            ' Strategy is 1-based; no selection gives 0.
            strategy = Me.strat.SelectedIndex + 1

            tillage_op(1) = vs(18)
            tillage_op(2) = vs(19)
            tillage_op(3) = vs(20)
            tillage_op(4) = vs(21)

            tillage = 0
            Dim s_str1 As String
            If (Me.CheckBox1.Checked = True) Then
                tillage = 1
                s_str1 = vs(24)
            Else
                s_str1 = vs(25)
            End If

        End If


        ''''''''' calls for Fert_program (fertilizer_1.main)
        fertilizer_1.main() ' calls the program for automatic N optimization for 2-year rotations

        'Alternative 0
        'in second tab write general data

        ' we enter result for 1st crop from Alternative 1 into table.
        'crop number
        i = 2
        ' Declared As Integer, fractional results are rounded to the nearest whole number with
        ' ties to even: 12.5 becomes 12 and 13.5 becomes 14.
        Dim yldbio1, N1, P1, k1 As Integer
        yldbio1 = fertilizer_1.y(i)
        N1 = fertilizer_1.N(i)
        P1 = fertilizer_1.p(i)
        k1 = fertilizer_1.k(i)
        Dim mystring() As String
        mystring = {fertilizer_1.crop_name(i), Str(yldbio1), Str(N1), Str(P1), Str(k1)}

        Me.NPK_dgv.Rows.Add(mystring)

        ' These totals grow with every click; only Application.Restart clears them.
        cum_n_rot = cum_n_rot + N1
        cum_p_rot = cum_p_rot + P1
        cum_k_rot = cum_k_rot + k1

        TabControl1.SelectedIndex = 1

        ' Called last because it reads K_conc_soil and y(2) stored above. It also recreates
        ' output.csv and sets the field i to 0 when not soilless.
        write_csv_first()


    End Sub


End Class
