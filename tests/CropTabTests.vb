''' <summary>Tab 1: start (J1), pick a crop (J2), add it (J3), the single-choice lists (J4) and the
''' N, P, K needs (J5).</summary>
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
End Class
