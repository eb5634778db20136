''' <summary>Tab 1: start, pick a crop, add it, the single-choice lists and the N, P, K needs.</summary>
Public Class CropTabTests

    <Fact>
    Sub Start_loads_every_table()
        Dim form = Window.Open()
        Assert.Equal(0, form.TabControl1.SelectedIndex)
        Assert.Equal({"Wheat", "Barley", "Maize", "Chickpea", "Alfalfa", "Potato", "Tomato", "Pepper", "Lettuce", "Olive"}, form.ComboBox1.Items.Cast(Of String)())
        Assert.Equal({"Sand", "Loamy sand", "Sandy loam", "Loam", "Clay loam", "Clay"}, form.soil_type_num_cb.Items.Cast(Of String)())
        Assert.Equal("Sandy loam", form.soil_type_num_cb.SelectedItem)
        Assert.Equal("Olsen", form.P_method_cb.SelectedItem)
        Assert.Equal("Sufficiency strategy (minimum fertilizer)", form.strat.Items(0))
        Assert.Equal("Maintenance (if soil analysis not available)", form.strat.Items(3))
        Assert.Equal({"900", "1400", "450", "300", "420", "1000", "600", "350", "700", "250", "400", "300", "900", "1100", "400", "250", "250"},
                     form.price_dgv.Rows(0).Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.Value.ToString()))
        Assert.Equal(15, form.water_comp_dgv.Rows(0).Cells.Cast(Of DataGridViewCell)().Count(Function(c) c.Value.ToString() = "0"))
        Assert.Equal("Crop and soil", form.TabPage1.Text)
        Assert.Equal("Calculation of fertigation program I", form.Label1.Text)
        Assert.Equal("Monoammonium phosphate", form.price_dgv.Columns(0).ToolTipText)
        Assert.Equal("Rate (L/m3)", form.output_dgv.Columns(1).HeaderText)
    End Sub

    <Fact>
    Sub Picking_a_crop_shows_its_latin_name()
        Dim form = Window.Open()
        form.ComboBox1.SelectedItem = "Tomato"
        Assert.Equal({"Solanum lycopersicum"}, form.ListBox3.Items.Cast(Of String)())
    End Sub

    <Fact>
    Sub Plus_adds_the_crop_and_soilless_keeps_the_substrate_row_and_the_crop()
        Dim form = Window.Open()
        Window.AddCrops(form, "Wheat", 0, "Potato", 0)
        Dim row = form.Crop_info.Rows(1).Cells.Cast(Of DataGridViewCell)().Take(8).Select(Function(c) Convert.ToString(c.Value))
        Assert.Equal({"Potato", "0", "0", " 75", " 100", "1.50", "0.24", "2.10"}, row)

        form = Window.Open()
        form.soilless_cb.Checked = True
        Window.AddCrops(form, "Tomato", 0)
        Assert.Equal({"Substrate", "Tomato"}, form.Crop_info.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(0).Value.ToString()))
        Assert.Equal("2.30", form.Crop_info.Item(5, 1).Value)
    End Sub

    <Fact>
    Sub Lists_keep_one_item_ticked_and_the_strategy_is_forced_without_soil_P_and_K()
        Dim form = Window.Open()
        For Each list In {form.Option_NPK_clb, form.acid_clb}
            list.SelectedIndex = 0
            list.SelectedIndex = 2
            Assert.Equal({2}, list.CheckedIndices.Cast(Of Integer)())
        Next
        form.strat.SelectedIndex = 1
        Assert.Equal({3}, form.strat.CheckedIndices.Cast(Of Integer)())
        Assert.Equal(3, form.strat.SelectedIndex)

        form.P_soil.Value = 10
        form.strat.SelectedIndex = 1
        Assert.Equal({1}, form.strat.CheckedIndices.Cast(Of Integer)())
    End Sub

    <Fact>
    Sub Play_gives_the_rotations_N_P_K_and_starts_output_csv()
        ' Wheat after chickpea, by hand from fertilizer_1: dry matter 6000 * 0.88 = 5280, residue
        ' 5280 * 0.55 / 0.45 = 6453.3; the chickpea's 3375 leave 3375 * 0.6 / 0.4 = 5062.5; N = (10
        ' + 1.2 * (5280 * 0.017 + 6453.3 * 0.0055) - 0.9 * 0.5 * 5062.5 * 0.010 - 0.2 * (3375 *
        ' 0.030 + 5062.5 * 0.010) - 10) / 0.9 = 107.9;
        ' P 12 lies between the target 10 and 20, so P = removal 5280 * 0.0038 + 6453.3 * 0.5 * 0.0007
        ' = 22.3; K 150 is not below 150, so K = 5280 * 0.0045 + 6453.3 * 0.5 * 0.012 = 62.5.
        Dim form = Window.TwoCropRotation()
        Assert.Equal({"Wheat", " 6000", " 108", " 22", " 62"}, form.NPK_dgv.Rows(0).Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.Value.ToString()))
        Assert.Equal(1, form.TabControl1.SelectedIndex)
        Dim csv = Window.Csv()
        Assert.Equal({"", "Date," & Date.Today, "", "*** Soil"}, csv.Split(CChar(vbLf)).Skip(1).Take(4))
        Assert.Contains("Wheat,Yield  6000 kg/ha", csv)
        Assert.Contains("P in soil  mg/kg  12", csv)
        Assert.Contains("Soil type  Sandy loam", csv)
        Assert.Contains("Strategy for P and K  Build-up & maintenance (reduced fertilizer)", csv)
        Assert.Contains("With tillage", csv)
    End Sub

    <Fact>
    Sub Play_takes_one_crop_and_soilless_to_their_row()
        ' One wheat crop is its own previous crop; the 4th strategy takes its N 2.1 %: N = (10 + 1.2 *
        ' (110.88 + 35.49) - 0.5 * 0.5 * 35.49 - 0.2 * (110.88 + 35.49) - 10) / 0.9 = 152.8, P and K
        ' the removal.
        Dim form = Window.Open()
        Window.AddCrops(form, "Wheat", 6000)
        form.Button2.PerformClick()
        Assert.Equal({"Wheat", " 6000", " 153", " 22", " 62"}, form.NPK_dgv.Rows(0).Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.Value.ToString()))
        Assert.Contains("Wheat,Yield  6000 kg/ha", Window.Csv())

        ' Soilless tomato, which replaces the pepper picked first, after the empty substrate row: no
        ' residue credit, base N or soil supply, so N = 10 + 1.2 * (6000 * 0.023 + 4000 * 0.025) =
        ' 295.6; every residue is removed, so P = 6000 * 0.004 + 4000 * 0.003 = 36 and K = 6000 *
        ' 0.037 + 4000 * 0.03 = 342.
        form = Window.Open()
        form.soilless_cb.Checked = True
        Window.AddCrops(form, "Pepper", 0, "Tomato", 100000)
        form.Button2.PerformClick()
        Assert.Equal({"Tomato", " 100000", " 296", " 36", " 342"}, form.NPK_dgv.Rows(0).Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.Value.ToString()))
        Dim csv = Window.Csv()
        Assert.Contains("*** Soilless", csv)
        Assert.DoesNotContain("Soil type", csv)
    End Sub

    <Fact>
    Sub A_crop_with_no_N_range_takes_its_own_N()
        ' Lettuce has no N range, so strategy 2 takes its N 3.5 %: the heads hold 30000 * 0.05 *
        ' 0.035 = 52.5 kg, and after wheat's 89.76 kg N and 6453.3 * 0.0055 = 35.49 in its straw,
        ' N = (10 + 1.2 * (52.5 + 11.25) - 0.5 * 0.5 * 35.49 - 0.2 * (89.76 + 35.49) - 10) / 0.9 = 47.3.
        Dim form = Window.Open()
        Window.AddCrops(form, "Wheat", 6000, "Lettuce", 30000)
        form.P_soil.Value = 30
        form.K_soil.Value = 400
        form.strat.SelectedIndex = 1
        form.Button2.PerformClick()
        Assert.Equal(" 47", form.NPK_dgv.Item(2, 0).Value)
    End Sub

    <Fact>
    Sub Build_up_legume_fixation_and_burning_rules()
        ' Strategy 1 on sand builds soil K from 50 up to 100 over i years until a year's dose is at
        ' most 275: 10 * 1.68 * 0.3 * 1.2 * 50 = 302.4 / 2 = 151.2; P from 2 to 8 in one year:
        ' 10 * 1.68 * 0.3 * 6 = 30.2.
        Dim form = Window.Open()
        Window.AddCrops(form, "Wheat", 6000, "Maize", 10000)
        form.P_soil.Value = 2
        form.K_soil.Value = 50
        form.soil_type_num_cb.SelectedIndex = 0
        form.strat.SelectedIndex = 0
        form.Button2.PerformClick()
        Assert.Equal({" 216", " 30", " 151"}, {form.NPK_dgv.Item(2, 0).Value, form.NPK_dgv.Item(3, 0).Value, form.NPK_dgv.Item(4, 0).Value})

        ' Strategy 2 replaces a removal that alone passes a year's 100 P or 275 K, with no build-up:
        ' P 26400 * 0.0038 + 32266.7 * 0.5 * 0.0007 = 111.6, K 26400 * 0.0045 + 32266.7 * 0.5 *
        ' 0.012 = 312.4.
        form = Window.Open()
        Window.AddCrops(form, "Wheat", 30000)
        form.P_soil.Value = 2
        form.K_soil.Value = 50
        form.strat.SelectedIndex = 1
        form.Button2.PerformClick()
        Assert.Equal({" 112", " 312"}, {form.NPK_dgv.Item(3, 0).Value, form.NPK_dgv.Item(4, 0).Value})

        ' Alfalfa fixes 90 % of its need with organic matter under 3 %: (10 + 1.2 * 362.1
        ' - 0.25 * 35.5 - 0.2 * 146.4 - 10 - 391.1) / 0.9 = 5.9.
        form = Window.Open()
        Window.AddCrops(form, "Wheat", 6000, "Alfalfa", 12000)
        form.Button2.PerformClick()
        Assert.Equal(" 6", form.NPK_dgv.Item(2, 0).Value)

        ' Burning the maize residue before wheat takes away its credit 0.5 * 0.5 * 8600 * 0.008, and
        ' clearing the box gives it back.
        form = Window.Open()
        Window.AddCrops(form, "Maize", 10000, "Wheat", 6000)
        form.Crop_info.Item(8, 0).Value = True
        form.Button2.PerformClick()
        form.TabControl1.SelectedIndex = 0
        form.Crop_info.Item(8, 0).Value = False
        form.Button2.PerformClick()
        Assert.Equal({" 152", " 133"}, {form.NPK_dgv.Item(2, 0).Value, form.NPK_dgv.Item(2, 1).Value})
    End Sub
End Class
