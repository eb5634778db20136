''' <summary>Tabs 2 and 3: check acid, copy and paste the water, the fertigation programs and
''' another alternative, all from the two-crop rotation's N 108, P 22, K 62.</summary>
Public Class FertigationTabTests

    Private Shared Function Row(grid As DataGridView, index As Integer) As String()
        Return grid.Rows(index).Cells.Cast(Of DataGridViewCell)().Select(Function(c) Convert.ToString(c.Value)).ToArray()
    End Function

    <Fact>
    Sub Check_acid_tells_each_acids_status()
        ' Bicarbonate 1 meq/L over 3000 m3/ha: sulfuric acid brings 0.5 * 0.016 * 3000 = 24 kg S
        ' over the crop's 11.8, nitric 21 kg N under 108, phosphoric 15.5 kg P under 22.
        Dim form = Window.TwoCropRotation()
        form.water_comp_dgv.Item(2, 0).Value = "1"
        Dim text = Window.Message(Sub() form.Button2c.PerformClick())
        Assert.Contains("PO4H3 ok , NO3H ok ,  SO4H2 not ok , HCl ok" & vbLf, text)
        Assert.DoesNotContain("Calcium in the water", text)

        form.water_comp_dgv.Item(7, 0).Value = "2"
        Assert.Contains("Calcium in the water", Window.Message(Sub() form.Button2c.PerformClick()))
    End Sub

    <Fact>
    Sub Ctrl_C_and_Ctrl_V_copy_and_paste_the_water_row()
        Dim form = Window.TwoCropRotation()
        Clipboard.SetText("1" & vbTab & "2" & vbTab & "4" & vbCrLf & "5" & vbTab & "6" & vbCrLf)
        Window.ClickAndPress(form.water_comp_dgv, 0, 0, "keydown ctrl", "key v", "keyup ctrl")
        Assert.Equal({"1", "2", "4", "0"}, Row(form.water_comp_dgv, 0).Take(4))
        Assert.Equal({"5", "6", ""}, Row(form.water_comp_dgv, 1).Take(3))

        Window.ClickAndPress(form.water_comp_dgv, 2, 0, "keydown ctrl", "key c", "keyup ctrl")
        Assert.Equal("4", Clipboard.GetText())
    End Sub

    <Fact>
    Sub N_programs_by_hand_cheapest_first_without_duplicates_and_every_row_in_output_csv()
        ' Urea: 108 / 0.466 / 3000 m3/ha * dilution 100 = 7.73 kg/m3 of stock, 7.73 / 100 * 3000 kg
        ' at $0.40 = $93; ammonium nitrate: 108 / 0.35 / 30 = 10.29, $139, EC 10.29 / 100 / 80.04 *
        ' 1 eq * 1000 = 1.29 meq/L, / 10 = 0.13 dS/m.
        Dim form = Window.TwoCropRotation()
        form.Option_NPK_clb.SelectedIndex = 0
        form.Button3c.PerformClick()
        Assert.Equal(2, form.TabControl1.SelectedIndex)
        Assert.Equal({"", "", "Urea", " 7.73", "", "", "", "", "", "", "", "", "", "", " 93", "", "", "0093"}, Row(form.output_dgv, 0))
        Assert.Equal({"", "", "NH4 NO3", " 10.29", "", "", "", "", "", "", "", "", "", "", " 139", " .13", "", "0139"}, Row(form.output_dgv, 1))
        Dim csv = Window.Csv()
        Assert.Contains("Alternative  1" & vbLf & vbLf & "Dilution factor 100", csv)
        Assert.Contains(vbLf & ",,Urea, 7.73,,,,,,,,,,, 93,,," & vbLf & ",,NH4 NO3, 10.29,,,,,,,,,,, 139, .13,," & vbLf, csv)

        ' The same programs again, from tab 2 without ⫷, are duplicates and are removed; others join
        ' them in their own tanks' colours.
        form.TabControl1.SelectedIndex = 1
        form.Button3c.PerformClick()
        Assert.Equal({"Urea", "NH4 NO3"}, form.output_dgv.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(2).Value.ToString()))
        form.TabControl1.SelectedIndex = 1
        form.water_comp_dgv.Item(2, 0).Value = "1.5"
        form.acid_clb.SelectedIndex = 3
        form.Button3c.PerformClick()
        Assert.Equal({Color.White, Color.White, Color.LightBlue, Color.LightBlue},
                     form.output_dgv.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(0).Style.BackColor))
    End Sub

    <Fact>
    Sub Nitric_acid_lowers_N_and_goes_to_another_tank_than_its_incompatible_products()
        ' Bicarbonate 1.5 meq/L is brought to 0.5 with 1 * 63 / 0.57 / 1.35 / 1000 * 100 = 8.19 L/m3
        ' of nitric acid, which brings 1 * 0.014 * 3000 = 42 kg N: urea covers 66 kg, 4.72 kg/m3,
        ' KCl 62 / 0.524 / 30 = 3.94. Cost 8.19 / 100 * 3000 * 0.40 + 56.64 + 41.37 = $196, EC
        ' 3.94 / 100 / 74.55 * 1000 / 10 = 0.05.
        Dim form = Window.TwoCropRotation()
        form.water_comp_dgv.Item(2, 0).Value = "1.5"
        form.acid_clb.SelectedIndex = 3
        form.Option_NPK_clb.SelectedIndex = 1
        form.Button3c.PerformClick()
        Assert.Equal(3, form.output_dgv.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
        Assert.Equal({"NO3H", " 8.19", "Urea", " 4.72", "KCl", " 3.94", "", "", "", "", "", "", "", "", " 196", " .05", "", "0196"}, Row(form.output_dgv, 0))
        Assert.Equal("NO3H 57%", form.output_dgv.Item(0, 0).ToolTipText)
        Assert.Equal(Color.LightBlue, form.output_dgv.Item(0, 0).Style.BackColor)
        Assert.Equal(Color.LightSalmon, form.output_dgv.Item(2, 0).Style.BackColor)
        Assert.Equal(Color.LightSalmon, form.output_dgv.Item(4, 0).Style.BackColor)
        Assert.Equal(Color.White, form.output_dgv.Item(6, 0).Style.BackColor)
        Dim costs = form.output_dgv.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CInt(r.Cells(14).Value)).ToArray()
        Assert.Equal(costs.OrderBy(Function(c) c), costs)

        ' Nitric acid for bicarbonate 4 brings 3.5 * 0.014 * 3000 = 147 kg N, over the crop's 108: no
        ' urea is left to buy, and the program costs the acid's 28.65 / 100 * 3000 * 0.40 = $344.
        form.Button7.PerformClick()
        form.water_comp_dgv.Item(2, 0).Value = "4"
        form.Option_NPK_clb.SelectedIndex = 0
        form.Button3c.PerformClick()
        Assert.Equal({"NO3H", " 28.65", "", "", " 344"}, Row(form.output_dgv, 0).Take(4).Append(Row(form.output_dgv, 0)(14)))
    End Sub

    <Fact>
    Sub Calcium_in_the_water_flags_calcium_phosphate_in_the_NPK_programs()
        Dim form = Window.TwoCropRotation()
        form.Option_NPK_clb.SelectedIndex = 2
        form.Button3c.PerformClick()
        Assert.Equal(8, form.output_dgv.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
        Assert.Equal("", form.output_dgv.Item(16, 0).ToolTipText)

        form.Button7.PerformClick()
        form.water_comp_dgv.Item(7, 0).Value = "2"
        form.Button3c.PerformClick()
        For Each r In form.output_dgv.Rows.Cast(Of DataGridViewRow)().Where(Function(x) Not x.IsNewRow)
            Assert.Equal(Color.Red, r.Cells(16).Style.BackColor)
            Assert.Equal("Precipitation risk:  Calcium phosphate   in tank  1", r.Cells(16).ToolTipText)
        Next
    End Sub

    <Fact>
    Sub Back_clears_the_results_and_numbers_the_next_alternative()
        Dim form = Window.TwoCropRotation()
        form.water_comp_dgv.Item(2, 0).Value = "1.5"
        form.acid_clb.SelectedIndex = 3
        form.Button3c.PerformClick()
        form.Button7.PerformClick()
        Assert.Equal(1, form.TabControl1.SelectedIndex)
        Assert.Equal(0, form.output_dgv.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
        ' Without bicarbonate to bring down, the next alternative doses no acid.
        form.water_comp_dgv.Item(2, 0).Value = "0"
        form.Button3c.PerformClick()
        Assert.Equal({"", ""}, Row(form.output_dgv, 0).Take(2))
        Assert.Contains("Alternative  2", Window.Csv())
    End Sub
End Class
