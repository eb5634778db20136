' The form's Load handler reads several embedded line-based resources into shared 1-based arrays:
' a string table, crop nutrient rows, crop names, fertilizer composition rows, fertilizer names
' and solubility rows. It then labels controls, combo boxes, grid headers and tooltips from that
' table, fills the price and water-composition grids with one starting row each, and marks
' fertilizer pairs in incomp. The string table is loaded first because almost every caption that
' follows is read from vs by index. In the data resources the first line is never read, and each
' count is the line count minus one.
Option Explicit On
Option Infer On
Partial Public Class all_forms
    Inherits System.Windows.Forms.Form

    Private Sub control_fa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim temp5() As String
        ' Line k of the resource (counting from 0) goes into vs(k + 1), so vs starts at index 1:
        ' the 97th line becomes vs(97). Every later vs(n) lookup depends on this line order.
        temp5 = My.Resources.vs.Split(New String() {Environment.NewLine}, StringSplitOptions.None)
        For i = 0 To temp5.Length - 1
            vs(i + 1) = Trim(temp5(i))
        Next
        i_alternative = 1
        Dim temp_string1() As String
        Dim temp6() As String
        temp6 = My.Resources.crops_NPK_CaMgS.Split(New String() {Environment.NewLine}, StringSplitOptions.None)
        n_crops = temp6.Length - 1
        For i = 1 To n_crops
            ' Each row needs at least 24 comma-separated fields (indices 0 to 23), or the reads
            ' below raise IndexOutOfRangeException. Val reads the leading number with a period as
            ' the decimal mark and gives 0 for non-numeric text.
            temp_string1 = temp6(i).Split(","c)
            name_crop(i) = Trim(temp_string1(0))
            latin_name(i) = Trim(temp_string1(1))
            type_crop(i) = Trim(temp_string1(2))
            harvested(i) = Trim(temp_string1(3))
            dm_h(i) = Val(temp_string1(4))
            n_h(i) = Val(temp_string1(5))
            p_h(i) = Val(temp_string1(6))
            k_h(i) = Val(temp_string1(7))
            residue(i) = Trim(temp_string1(8))
            dm_r(i) = Val(temp_string1(9))
            n_r(i) = Val(temp_string1(10))
            p_r(i) = Val(temp_string1(11))
            k_r(i) = Val(temp_string1(12))
            N_fix_code(i) = Val(temp_string1(13))
            N_min(i) = Val(temp_string1(14))
            N_max(i) = Val(temp_string1(15))
            hi_est(i) = Val(temp_string1(16))
            fres_est(i) = Val(temp_string1(17))
            ca_h(i) = Val(temp_string1(18))
            mg_h(i) = Val(temp_string1(19))
            s_h(i) = Val(temp_string1(20))
            ca_r(i) = Val(temp_string1(21))
            mg_r(i) = Val(temp_string1(22))
            s_r(i) = Val(temp_string1(23))
        Next
        Dim temp7() As String
        ' The names read here replace the names set in the loop above, so line i of crop_names
        ' must describe the same crop as line i of crops_NPK_CaMgS.
        temp7 = My.Resources.crop_names.Split(New String() {Environment.NewLine}, StringSplitOptions.None)
        For i = 1 To n_crops
            name_crop(i) = Trim(temp7(i))
        Next
        Dim temp8() As String
        temp8 = My.Resources.solubility.Split(New String() {Environment.NewLine}, StringSplitOptions.None)
        Dim temp_string6() As String
        ' The solubility rows are loaded here and again further down with the same code, so n_sol
        ' and the name_sol to n2_sol arrays end up with the same values either way.
        n_sol = temp8.Length - 1
        For i = 1 To n_sol
            temp_string6 = temp8(i).Split(","c)
            name_sol(i) = Trim(temp_string6(0))
            ' These fields are assigned without Trim or Val, so any conversion follows the
            ' declared types of kps, icode1, icode2, n1_sol and n2_sol.
            kps(i) = temp_string6(1)
            icode1(i) = temp_string6(2)
            icode2(i) = temp_string6(3)
            n1_sol(i) = temp_string6(4)
            n2_sol(i) = temp_string6(5)
        Next i
        ' The first six lines of the string table serve as the soil texture names, both here and
        ' in soil_type_num_cb below.
        For i = 1 To 6
            soil_textures(i) = vs(i)
        Next i
        P_method_cb.SelectedIndex = 0
        For i = 1 To n_crops
            ComboBox1.Items.Add(name_crop(i))
        Next i
        ' Crops are added starting at crop 1, so combo index 0 is crop 1 and a combo index always
        ' equals the crop index minus one.
        ComboBox1.SelectedIndex = 0
        For i = 1 To 6
            soil_type_num_cb.Items.Add(vs(i))
        Next
        ' Index 2 preselects the third texture, which is vs(3).
        soil_type_num_cb.SelectedIndex = 2
        Label1.Text = vs(97) + " I"
        soilless_cb.Text = vs(99)

        ' The three labels get the " (?)" suffix and share the tooltip vs(41).
        Label2.Text = vs(14) + " (?)"
        Label3.Text = vs(15) + " (?)"
        Label4.Text = vs(16) + " (?)"

        ' These assignments replace existing items, so strat must already hold at least four
        ' items. Otherwise Items(n) throws.
        strat.Items(0) = vs(18)
        strat.Items(1) = vs(19)
        strat.Items(2) = vs(20)
        strat.Items(3) = vs(21)

        ' Column 2 is left with its existing header. Only columns 0, 1 and 3 to 8 take captions
        ' from vs(30) to vs(38).
        Crop_info.Columns(0).HeaderText = vs(30)
        Crop_info.Columns(1).HeaderText = vs(31)
        Crop_info.Columns(3).HeaderText = vs(33)
        Crop_info.Columns(4).HeaderText = vs(34)
        Crop_info.Columns(5).HeaderText = vs(35)
        Crop_info.Columns(6).HeaderText = vs(36)
        Crop_info.Columns(7).HeaderText = vs(37)
        Crop_info.Columns(8).HeaderText = vs(38)
        ToolTip1.SetToolTip(Label2, vs(41))
        ToolTip1.SetToolTip(Label3, vs(41))
        ToolTip1.SetToolTip(Label4, vs(41))
        ' Three menu groups (items 2–5, 6–9 and 10–13) get the same four captions. The About
        ' caption is a fixed literal, not a vs entry.
        ToolStripMenuItem2.Text = vs(94)
        ToolStripMenuItem3.Text = vs(28)
        ToolStripMenuItem4.Text = vs(29)
        ToolStripMenuItem5.Text = "About FertiliCalc-Fertigate_NPK"
        ToolStripMenuItem6.Text = vs(94)
        ToolStripMenuItem7.Text = vs(28)
        ToolStripMenuItem8.Text = vs(29)
        ToolStripMenuItem9.Text = "About FertiliCalc-Fertigate_NPK"
        ToolStripMenuItem10.Text = vs(94)
        ToolStripMenuItem11.Text = vs(28)
        ToolStripMenuItem12.Text = vs(29)
        ToolStripMenuItem13.Text = "About FertiliCalc-Fertigate_NPK"

        CheckBox1.Text = vs(43)
        Crop_info.Columns(3).ToolTipText = vs(44)
        ' Index 3 selects the fourth strategy item, which was just set to vs(21).
        strat.SelectedIndex = 3
        ToolTip1.SetToolTip(Button1d, vs(141))
        ToolTip1.SetToolTip(Button2, vs(46))
        ToolTip1.SetToolTip(Button4, vs(65))
        ToolTip1.SetToolTip(Button4c, vs(65))
        ToolTip1.SetToolTip(Button1, vs(65))
        ToolTip1.SetToolTip(Button3c, vs(109))
        ToolTip1.SetToolTip(Button1c, vs(68))
        Label7.Text = vs(23)
        Label8.Text = vs(17)
        Dim temp_string5() As String
        ' temp8 is reused for the fertilizer resource. Each row needs at least 22 fields (indices
        ' 0 to 21).
        temp8 = My.Resources.fertilizers.Split(New String() {Environment.NewLine}, StringSplitOptions.None)
        number_fertilizer_list = temp8.Length - 1
        For i = 1 To number_fertilizer_list
            temp_string5 = temp8(i).Split(","c)
            name_fert(i) = Trim(temp_string5(0))
            ' Nutrient contents are stored as fractions of 100. For example, a field of "46"
            ' becomes 0.46.
            cn(i) = Val(temp_string5(1)) / 100
            cp(i) = Val(temp_string5(2)) / 100
            ck(i) = Val(temp_string5(3)) / 100

            cca(i) = Val(temp_string5(4)) / 100
            cmg(i) = Val(temp_string5(5)) / 100
            cs(i) = Val(temp_string5(6)) / 100
            ccl(i) = Val(temp_string5(7)) / 100
            cna(i) = Val(temp_string5(8)) / 100

            cmn(i) = Val(temp_string5(9)) / 100
            cfe(i) = Val(temp_string5(10)) / 100
            cb(i) = Val(temp_string5(11)) / 100
            cmo(i) = Val(temp_string5(12)) / 100
            ccu(i) = Val(temp_string5(13)) / 100
            czn(i) = Val(temp_string5(14)) / 100

            price_fert(i) = Val(temp_string5(15))
            type_fert(i) = Val(temp_string5(16))
            formula(i) = Trim(temp_string5(17))
            eq_weight(i) = Val(temp_string5(18))
            solubility(i) = Val(temp_string5(19))
            eqmol(i) = Val(temp_string5(20))
            name_fert_b(i) = Trim(temp_string5(21))
            ' The total N fraction cn is split into cnh4 and cno3 according to list position:
            ' positions 1 and 4 are all cnh4, position 3 is split evenly (cn 0.34 gives 0.17
            ' each), and every other position is all cno3. Because Not binds tighter than And, the
            ' condition below means i is none of 1, 3 or 4.
            If i = 1 Or i = 4 Then
                cnh4(i) = cn(i)
                cno3(i) = 0
            End If
            If i = 3 Then
                cno3(i) = cn(i) / 2
                cnh4(i) = cn(i) / 2
            End If
            If Not i = 1 And Not i = 3 And Not i = 4 Then
                cno3(i) = cn(i)
                cnh4(i) = 0
            End If
            ' This check runs after the general branch, so it overrides that branch for position
            ' 11 and sets both forms to 0 whatever cn(11) holds.
            If i = 11 Then
                cnh4(i) = 0
                cno3(i) = 0
            End If
        Next i
        Dim temp3() As String
        ' The localized names replace the name_fert values read above. Each line must also hold a
        ' second field, which becomes short_name_fert. Line i must match fertilizer i.
        temp3 = My.Resources.fertilizer_names.Split(New String() {Environment.NewLine}, StringSplitOptions.None)
        For i = 1 To number_fertilizer_list
            Dim temp_string3() As String
            temp_string3 = temp3(i).Split(","c)
            name_fert(i) = Trim(temp_string3(0))
            short_name_fert(i) = Trim(temp_string3(1))
        Next

        Dim temp4() As String
        temp4 = My.Resources.solubility.Split(New String() {Environment.NewLine}, StringSplitOptions.None)
        Dim temp_string4() As String
        n_sol = temp4.Length - 1
        For i = 1 To n_sol
            temp_string4 = temp4(i).Split(","c)
            name_sol(i) = Trim(temp_string4(0))
            kps(i) = temp_string4(1)
            icode1(i) = temp_string4(2)
            icode2(i) = temp_string4(3)
            n1_sol(i) = temp_string4(4)
            n2_sol(i) = temp_string4(5)
        Next i

        Dim s_pricef() As String
        ' The first 17 prices become one row, one cell per price_dgv column 0 to 16, which matches
        ' the 17 tooltips set below. Building the String array converts each price to text.
        s_pricef = {price_fert(1), price_fert(2), price_fert(3), price_fert(4), price_fert(5), price_fert(6), price_fert(7), price_fert(8), price_fert(9), price_fert(10), price_fert(11), price_fert(12), price_fert(13), price_fert(14), price_fert(15), price_fert(16), price_fert(17)}
        price_dgv.Rows.Add(s_pricef)
        Dim s_pricef2() As String
        s_pricef2 = {price_fert(20), price_fert(21), price_fert(22), price_fert(23), price_fert(24), price_fert(25), price_fert(26), price_fert(27), price_fert(28), price_fert(29), price_fert(30), price_fert(31), price_fert(32)}
        ' The water-composition grid starts with a single row of 15 cells, each set to cero.
        Dim s_water_comp As String() = {cero, cero, cero, cero, cero, cero, cero, cero, cero, cero, cero, cero, cero, cero, cero}
        water_comp_dgv.Rows.Add(s_water_comp)
        acid_clb.SelectedIndex = 0
        Option_NPK_clb.SelectedIndex = 2
        ' Each incomp entry flags a pair of fertilizer list positions, with the first index as the
        ' row. Only one orientation is set, so for example incomp(5, 1) keeps whatever value it
        ' already had.
        incomp(1, 5) = 1
        incomp(1, 10) = 1
        incomp(2, 5) = 1
        incomp(2, 10) = 1
        incomp(4, 5) = 1

        incomp(9, 5) = 1
        incomp(13, 5) = 1
        incomp(14, 5) = 1
        incomp(16, 5) = 1

        incomp(1, 7) = 1
        incomp(4, 7) = 1
        incomp(9, 7) = 1
        incomp(2, 7) = 1

        incomp(1, 19) = 1
        incomp(4, 19) = 1
        incomp(9, 19) = 1
        incomp(2, 19) = 1

        incomp(10, 12) = 1
        incomp(10, 13) = 1
        incomp(10, 14) = 1
        incomp(10, 18) = 1
        incomp(10, 6) = 1
        incomp(10, 8) = 1
        incomp(10, 9) = 1
        incomp(12, 9) = 1

        incomp(13, 7) = 1
        incomp(13, 8) = 1
        incomp(13, 19) = 1
        incomp(14, 7) = 1
        incomp(14, 8) = 1
        incomp(14, 19) = 1
        incomp(15, 7) = 1
        incomp(15, 8) = 1
        incomp(15, 5) = 1
        incomp(15, 6) = 1
        incomp(15, 11) = 1
        incomp(16, 3) = 1
        incomp(16, 6) = 1
        incomp(16, 7) = 1
        incomp(16, 8) = 1
        incomp(16, 18) = 1
        incomp(16, 19) = 1
        incomp(16, 12) = 1

        Label2c.Text = vs(97) + " II"
        NPK_dgv.Columns(0).HeaderText = vs(30)
        ' The header joins the trimmed vs(10) and vs(81) with one space.
        NPK_dgv.Columns(1).HeaderText = Trim(vs(10)) + " " + Trim(vs(81))
        NPK_dgv.Columns(2).HeaderText = vs(48)
        NPK_dgv.Columns(3).HeaderText = vs(49)
        NPK_dgv.Columns(4).HeaderText = vs(50)

        ' acid_clb must already hold six items for these replacements. The selection of index 0
        ' made earlier stays in place.
        acid_clb.Items(0) = vs(100)
        acid_clb.Items(1) = vs(101)
        acid_clb.Items(2) = vs(102)
        acid_clb.Items(3) = vs(103)
        acid_clb.Items(4) = vs(104)
        acid_clb.Items(5) = vs(105)
        Button2c.Text = vs(106)
        button_p.Text = vs(108)
        Label6c.Text = vs(110)
        Label5c.Text = vs(111)
        Label1c.Text = vs(112)
        Label4c.Text = vs(153)
        price_dgv.Columns(0).ToolTipText = vs(118)
        price_dgv.Columns(1).ToolTipText = vs(119)
        price_dgv.Columns(2).ToolTipText = vs(120)
        price_dgv.Columns(3).ToolTipText = vs(121)
        price_dgv.Columns(4).ToolTipText = vs(122)
        price_dgv.Columns(5).ToolTipText = vs(123)
        price_dgv.Columns(6).ToolTipText = vs(124)
        price_dgv.Columns(7).ToolTipText = vs(125)
        price_dgv.Columns(8).ToolTipText = vs(126)
        price_dgv.Columns(9).ToolTipText = vs(127)
        price_dgv.Columns(10).ToolTipText = vs(128)
        price_dgv.Columns(11).ToolTipText = vs(129)
        price_dgv.Columns(12).ToolTipText = vs(130)
        price_dgv.Columns(13).ToolTipText = vs(131)
        price_dgv.Columns(14).ToolTipText = vs(132)
        price_dgv.Columns(15).ToolTipText = vs(133)
        price_dgv.Columns(16).ToolTipText = vs(134)

        ' Columns 1 to 13 alternate: odd columns take vs(136) with a qualifier (vs(137) for column
        ' 1, vs(138) for columns 3 to 13), and even columns 2 to 12 take vs(52). Columns 14 to 16
        ' carry their own captions.
        output_dgv.Columns(0).HeaderText = vs(135)
        output_dgv.Columns(1).HeaderText = vs(136) + " " + vs(137)
        output_dgv.Columns(2).HeaderText = vs(52)
        output_dgv.Columns(3).HeaderText = vs(136) + " " + vs(138)
        output_dgv.Columns(4).HeaderText = vs(52)
        output_dgv.Columns(5).HeaderText = vs(136) + " " + vs(138)
        output_dgv.Columns(6).HeaderText = vs(52)
        output_dgv.Columns(7).HeaderText = vs(136) + " " + vs(138)
        output_dgv.Columns(8).HeaderText = vs(52)
        output_dgv.Columns(9).HeaderText = vs(136) + " " + vs(138)
        output_dgv.Columns(10).HeaderText = vs(52)
        output_dgv.Columns(11).HeaderText = vs(136) + " " + vs(138)
        output_dgv.Columns(12).HeaderText = vs(52)
        output_dgv.Columns(13).HeaderText = vs(136) + " " + vs(138)
        output_dgv.Columns(14).HeaderText = vs(82) + " " + vs(83)
        output_dgv.Columns(15).HeaderText = vs(139) + " " + vs(140)
        output_dgv.Columns(15).ToolTipText = vs(151)
        output_dgv.Columns(16).HeaderText = vs(152)
        ' The four labels share the vs(144) caption and differ only in the number appended.
        Label3c.Text = vs(144) + " 1"
        Label8c.Text = vs(144) + " 2"
        Label9c.Text = vs(144) + " 3"
        Label10c.Text = vs(144) + " 4"

        ToolTip1.SetToolTip(Button1, vs(65))
        ' The three tab pages take vs(148) to vs(150). Button7's tooltip reuses the second tab's
        ' caption, vs(149).
        TabPage1.Text = vs(148)
        TabPage2.Text = vs(149)
        TabPage3.Text = vs(150)
        ToolTip1.SetToolTip(Button7, vs(155) + " " + vs(149))
    End Sub

    Private Sub fert_info_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim val_row As Integer = e.RowIndex
        Dim val_col As Integer = e.ColumnIndex
    End Sub
End Class
