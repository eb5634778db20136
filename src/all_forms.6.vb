' Turns the target nitrogen, phosphorus and potassium amounts in NPK_dgv, the irrigation water
' analysis in water_comp_dgv and the acid chosen in acid_clb into candidate fertigation recipes,
' one output row per case. The click handler first fills the form-level tables index_product,
' rate_product, name_product and cost_product: slot 0 holds the acid and slots 1 to 3 hold the
' fertilizers of the scheme picked in Option_NPK_clb. For each case it then totals the delivered
' nutrients, the cost and the ionic potential, and lists incompatible pairs. It also places the
' products first-fit into up to four tanks and, when the case costs anything, tests each filled
' tank against the solubility products. Rows are inserted at the top of output_dgv and shaded by
' tank, and sort_solutions and write_csv run last on the finished tables and grid.
Option Explicit On
Imports System.Math

Partial Public Class all_forms
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads row 0 of NPK_dgv, water_comp_dgv and price_dgv through implicit conversion, so every
    ''' cell it uses must hold a number. irrigation_nad and dilution_factor_nad divide nearly every
    ''' rate and cost, so neither may be zero. Option_NPK_clb index 0 fills cases 1 to 2, index 1
    ''' fills cases 1 to 3 and index 2 fills cases 1 to 8. The later loops run up to ncases of that
    ''' index.
    ''' </summary>
    Private Sub Button3c_Click(sender As Object, e As EventArgs) Handles Button3c.Click
        Dim num_fert As Integer
        Dim cost_code As String
        Dim acid_s, acid_n, acid_p As Single
        Dim num_type_fertz(8) As Integer
        Dim num_fertp(30, 30) As Integer
        Dim i, m As Integer
        Dim irr(12) As Integer
        Dim l, prod, acid_index As Integer
        Dim tank_count(4) As Integer
        Dim c_column_name, f_column_name As Integer
        Dim Nt, Pt, Kt, tot1 As Single
        Dim fertp_rate(8, 4) As Single
        Dim name_fertp(7) As String
        Dim as1 As String
        Dim all_potential(20) As Single
        Dim ec_r_sol, ec_irr, zz, p_rate_corr, zz_p, drh, zz_s, Ft, hco3_irr As Single
        ' These per-case totals are local, so they start at zero on every click. They are sized 0
        ' to 20, so ncases must not exceed 20.
        Dim tot_cn(20), tot_cp(20), tot_ck(20), tot_cc(20), tot_cmg(20), tot_cs(20), all_supplies(20) As Single
        ' Stays zero when the water's HCO3 is 0.5 or less, so every case's cost then starts from
        ' nothing.
        Dim cost_acid As Single = 0
        Dim ne As String
        Dim j As Integer

        p_rate_corr = 0
        as1 = ""

        ' Clears slots 0..20 of cases 0..20. Slot 0, the acid, is written below only when the
        ' water's HCO3 exceeds 0.5.
        For ijk = 0 To 20
            For j = 0 To 20
                index_product(ijk, j) = 0
                rate_product(ijk, j) = 0
                name_product(ijk, j) = ""
            Next
        Next

        For ijk = 1 To 12
            irr(ijk) = 1
        Next

        ' Prices come from row 0, columns 0 to 16, of price_dgv, each divided by 1000. Slots 13 to
        ' 17 are the acid prices used below: 13 and 14 phosphoric, 15 nitric, 16 sulfuric and 17
        ' hydrochloric.
        For i = 1 To 17
            price_product(i) = price_dgv.Item(i - 1, 0).Value.ToString / 1000
        Next

        ' Cases 1 to 12 start as "ok". Only the tank solubility test below replaces this, and the
        ' shading at the end reads it.
        For ijk = 1 To 12
            sol_check(ijk) = "ok"
        Next

        ' ijk is shared with the rest of the form. Here it first selects entry 2 of the
        ' fertilizer_1 sulfur, calcium and magnesium arrays, and it is then reused as the case
        ' counter.
        ijk = 2

        Nt = NPK_dgv.Item(2, 0).Value
        Pt = NPK_dgv.Item(3, 0).Value
        Kt = NPK_dgv.Item(4, 0).Value

        Ft = fertilizer_1.sulfur(ijk)
        calcium = fertilizer_1.calcium(ijk)
        magnesium = fertilizer_1.magnesium(ijk)

        ' Each value is the amount per unit of irrigation, over the atomic weight, times 1000.
        ' Nitrogen is split 90 % nitrate and 10 % ammonium, and sulfate, calcium and magnesium are
        ' doubled for their two charges. Example: Nt 140 and irrigation 1000 give me_no3_i =
        ' 0.9*140/1000/14*1000 = 9.0 and me_nh4_i = 1.0.
        me_no3_i = 0.9 * Nt / irrigation_nad.Value / 14 * 1000
        me_nh4_i = 0.1 * Nt / irrigation_nad.Value / 14 * 1000
        me_h2po4_i = Pt / irrigation_nad.Value / 31 * 1000
        me_so4_i = 2 * Ft / irrigation_nad.Value / 32 * 1000
        me_cl_i = 0
        me_k_i = Kt / irrigation_nad.Value / 39 * 1000
        me_ca_i = 2 * calcium / irrigation_nad.Value / 40 * 1000
        me_mg_i = 2 * magnesium / irrigation_nad.Value / 24.3 * 1000

        ' Sums water columns 5 to 8 and divides by 10 to get the base EC; for example 4 + 3 + 3 +
        ' 2 = 12 gives 1.2. The products' potential is added to this near the end.
        ec_irr = CSng(CDbl(water_comp_dgv.Item(5, 0).Value.ToString) + CDbl(water_comp_dgv.Item(6, 0).Value.ToString) + CDbl(water_comp_dgv.Item(7, 0).Value.ToString) + CDbl(water_comp_dgv.Item(8, 0).Value.ToString)) / 10
        ' Column 2 is the bicarbonate reading that decides whether any acid is dosed at all.
        hco3_irr = CDbl(water_comp_dgv.Item(2, 0).Value.ToString)

        For m = 1 To 8
            For l = 0 To 4
                fertp_rate(m, l) = 0
                name_fertp(l) = ""
            Next
        Next

        For m = 1 To num_fert
            num_type_fertz(type_fertz(m)) = num_type_fertz(type_fertz(m)) + 1
            num_fertp(type_fertz(m), num_type_fertz(type_fertz(m))) = m
        Next
        '
        '.............defining acid to be injected - dilute stock solution
        '
        If (hco3_irr > 0.5) Then
            ' Index 5 is hydrochloric acid. Every other index falls through the nitric, sulfuric
            ' and phosphoric branches in turn, and each doses zero unless it is the selected one.
            ' The dose is proportional to the water's HCO3 minus 0.5.
            If (acid_clb.SelectedIndex = 5) Then
                ' Hydrochloric acid brings none of N, P or S, so no nutrient target is lowered in
                ' this branch.
                clh = hco3_irr - 0.5
                ' Equivalents times 36.5, over 36.5 % strength and 1.19 density, give acid volume
                ' per unit of stock. Example: HCO3 3.0 gives 2.5*36.5/0.365/1.19/1000 = 0.210,
                ' and a dilution factor of 100 makes it 21.0.
                p_rate_corr = clh * 36.5 / 0.365 / 1.19 / 1000 * dilution_factor_nad.Value
                ' Dividing by the dilution factor undoes it, so the cost is acid per unit of water
                ' times irrigation times price. Example: a stock rate of 0.210 with dilution 100
                ' and irrigation 1000 gives 0.210*1000/100 = 2.1 times price_product(17).
                cost_acid = p_rate_corr * irrigation_nad.Value * price_product(17) / dilution_factor_nad.Value
                If (p_rate_corr > 0) Then
                    as1 = "ClH 36.5%"
                Else
                    as1 = ""
                End If
            Else
                clh = 0
                If (acid_clb.SelectedIndex = 3) Then
                    zz = hco3_irr - 0.5
                Else
                    zz = 0
                End If
                ' Nitric acid lowers the nitrogen still to supply by 0.014 per unit of bicarbonate
                ' above 0.5, times irrigation. Example: HCO3 3.0 with irrigation 1000 lowers Nt by
                ' 2.5*0.014*1000 = 35. For any other selection zz is 0 and Nt is unchanged.
                Nt = Nt - zz * 0.014 * irrigation_nad.Value

                ' Example: HCO3 3.0 gives 2.5*63/0.57/1.35/1000 = 0.205 per unit of stock
                ' before the dilution factor.
                p_rate_corr = zz * 63 / 0.57 / 1.35 / 1000 * dilution_factor_nad.Value
                ' The nitric acid cost uses price slot 15.
                cost_acid = p_rate_corr * irrigation_nad.Value * price_product(15) / dilution_factor_nad.Value
                ' acid_n keeps this amount so that type III and the closing balance can subtract
                ' it again after they reread the targets from the grid.
                acid_n = zz * 0.014 * irrigation_nad.Value
                ' A zero rate means nitric was not the selection, so control falls through to the
                ' sulfuric test.
                If (p_rate_corr = 0) Then
                    as1 = ""
                Else
                    as1 = "NO3H 57%"
                    ' Jumps past the sulfuric and phosphoric branches, so their zero doses cannot
                    ' overwrite the nitric rate, cost and label.
                    GoTo label1
                End If
                If (acid_clb.SelectedIndex = 4) Then
                    zz_s = hco3_irr - 0.5
                Else
                    zz_s = 0
                End If
                ' Sulfuric acid lowers the sulfur target by 0.016 per unit of bicarbonate above
                ' 0.5, times irrigation. Example: HCO3 3.0 with irrigation 1000 gives
                ' 2.5*0.016*1000 = 40. acid_s keeps this amount for the closing balance.
                Ft = Ft - zz_s * 0.016 * irrigation_nad.Value
                acid_s = zz_s * 0.016 * irrigation_nad.Value

                ' Halved because one mole of sulfuric acid gives two equivalents. Example: HCO3
                ' 3.0 gives 1.25*98/0.53/1.58/1000 = 0.146.
                p_rate_corr = zz_s / 2 * 98 / 0.53 / 1.58 / 1000 * dilution_factor_nad.Value
                ' The sulfuric acid cost uses price slot 16.
                cost_acid = p_rate_corr * irrigation_nad.Value * price_product(16) / dilution_factor_nad.Value
                If (p_rate_corr = 0) Then
                    as1 = ""
                Else
                    as1 = "SO4H2 53%"
                    ' As with nitric, a nonzero sulfuric dose skips the phosphoric branch, so the
                    ' phosphoric branch cannot reset the dose to zero.
                    GoTo label1
                End If
                If (acid_clb.SelectedIndex = 1 Or acid_clb.SelectedIndex = 2) Then
                    zz_p = hco3_irr - 0.5
                Else
                    zz_p = 0
                End If
                ' Phosphoric acid lowers the P target by a third of 0.031 per unit of bicarbonate
                ' above 0.5, times irrigation. Example: HCO3 3.0 with irrigation 1000 gives
                ' 2.5*0.031/3*1000 = 25.8. acid_p keeps this amount for type III and the closing
                ' balance.
                Pt = Pt - zz_p * 0.031 / 3 * irrigation_nad.Value
                acid_p = zz_p * 0.031 / 3 * irrigation_nad.Value
                ' Index 1 takes the 55 % grade with price slot 13. Any other index that reaches
                ' this point takes the 75 % grade with slot 14. That includes index 0, where zz_p
                ' is 0, so the rate is 0 and the label is replaced at label1.
                If (acid_clb.SelectedIndex = 1) Then
                    drh = 0.12911727
                    p_rate_corr = zz_p / 3 * drh * dilution_factor_nad.Value
                    as1 = "PO4H3 55%"
                    cost_acid = p_rate_corr * irrigation_nad.Value * price_product(13) / dilution_factor_nad.Value
                Else
                    drh = 0.082700424
                    p_rate_corr = zz_p / 3 * drh * dilution_factor_nad.Value
                    cost_acid = p_rate_corr * irrigation_nad.Value * price_product(14) / dilution_factor_nad.Value
                    as1 = "PO4H3 75%"
                End If
            End If
label1:
            ' The acid's product index is its list index plus 12: nitric at 3 becomes 15 and
            ' hydrochloric at 5 becomes 17, the same slots its price came from. The
            ' incompatibility check and tank placement look the acid up by this index.
            acid_index = acid_clb.SelectedIndex + 12
            ' Only cases 1 to 12 get slot 0 written. With no acid dosed, slot 0 keeps the zeros
            ' cleared at the start.
            For ijk = 1 To 12
                index_product(ijk, 0) = acid_index
                rate_product(ijk, 0) = p_rate_corr

                ' A zero rate stores vs(115) as the name. Because the rate is still zero, the
                ' output columns leave this slot blank.
                If (p_rate_corr > 0) Then
                    name_product(ijk, 0) = as1
                Else
                    name_product(ijk, 0) = vs(115)
                End If

            Next
        End If
        '
        'TYPE I
        '
        If (Option_NPK_clb.SelectedIndex = 0) Then
            ' Type I: a single nitrogen product covers all of Nt, product 11 in case 1 and product
            ' 3 in case 2, with nothing dosed for P or K.
            l = 0
            ijk = 1
            i = 11
            ' Each rate is the nutrient amount over the product's content, per unit of irrigation,
            ' times the dilution factor, rounded to two decimals. Example: Nt 150, content 0.15,
            ' irrigation 500 and dilution 100 give 150/0.15/500*100 = 200.
            rate_product(ijk, 1) = Str(Round(Nt / cn(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
            name_product(ijk, 1) = Trim(name_fert(i))
            ' The cost turns the rate back into product per unit of water and multiplies by
            ' irrigation and price. Continuing the example: 200/100*500 = 1000 units times
            ' price_product(11).
            cost_product(ijk, 1) = rate_product(ijk, 1) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
            index_product(ijk, 1) = i
            ijk = 2
            i = 3
            rate_product(ijk, 1) = Str(Round(Nt / cn(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
            name_product(ijk, 1) = Trim(name_fert(i))
            cost_product(ijk, 1) = rate_product(ijk, 1) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
            index_product(ijk, 1) = i
        End If
        '
        '.............define fertilizers - type II

        If (Option_NPK_clb.SelectedIndex = 1) Then
            ' Type II: case 1 pairs product 11 with product 8 for potassium, and case 2 pairs
            ' product 3 with product 8. Each product is sized from the full Nt or Kt.
            ijk = 1
            l = 1

            i = 11
            rate_product(ijk, 1) = Str(Round(Nt / cn(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
            name_product(1, 1) = Trim(name_fert(i))
            cost_product(ijk, 1) = rate_product(ijk, 1) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
            index_product(ijk, 1) = i
            i = 8
            rate_product(ijk, 2) = Str(Round(Kt / ck(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
            name_product(ijk, 2) = Trim(name_fert(i))
            cost_product(ijk, 2) = rate_product(ijk, 2) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
            index_product(ijk, 2) = i

            ijk = 2
            i = 3
            rate_product(ijk, 1) = Str(Round(Nt / cn(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
            name_product(ijk, 1) = Trim(name_fert(i))
            cost_product(ijk, 1) = rate_product(ijk, 1) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
            index_product(ijk, 1) = i
            i = 8
            rate_product(ijk, 2) = Str(Round(Kt / ck(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
            name_product(ijk, 2) = Trim(name_fert(i))
            cost_product(ijk, 2) = rate_product(ijk, 2) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
            index_product(ijk, 2) = i

            ' Case 3 starts with product 6, which carries both N and K.
            ijk = 3
            i = 6
            ' Product 6 is dosed only up to whichever of K or N it would fill first, so neither
            ' target is overshot. Example: Kt/ck 500 and Nt/cn 800 give 500, which leaves K near 0
            ' and reduces N by 500*cn(6).
            tot1 = Min(Kt / ck(i), Nt / cn(i))
            rate_product(ijk, 1) = Str(Round(tot1 / irrigation_nad.Value * dilution_factor_nad.Value, 2))
            name_product(ijk, 1) = Trim(name_fert(i))
            cost_product(ijk, 1) = rate_product(ijk, 1) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
            index_product(ijk, 1) = i
            ' Subtracts what product 6 delivers, so the second product covers only the remainder.
            Nt = Nt - tot1 * cn(i)
            Kt = Kt - tot1 * ck(i)
            ' Below 0.1, potassium counts as met and product 11 covers the remaining N. Otherwise
            ' product 8 covers the remaining K.
            If (Kt < 0.1) Then
                i = 11
                rate_product(ijk, 2) = Str(Round(Nt / cn(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
                name_product(ijk, 2) = Trim(name_fert(i))
                cost_product(ijk, 2) = rate_product(ijk, 2) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
                index_product(ijk, 2) = i
            Else
                i = 8
                rate_product(ijk, 2) = Str(Round(Kt / ck(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
                name_product(ijk, 2) = Trim(name_fert(i))
                cost_product(ijk, 2) = rate_product(ijk, 2) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
                index_product(ijk, 2) = i
            End If

        End If
        '
        '.............define fertilizers - type III


        If (Option_NPK_clb.SelectedIndex = 2) Then

            ' Type III builds eight cases. Each one pairs a phosphorus product, 1 or 2, with
            ' nitrogen and potassium sources, and each restarts from fresh targets because the
            ' previous case consumed Nt, Pt and Kt.
            ijk = 1

            ' The targets are taken net of the water's own supply and the acid. N loses nitrate
            ' column 4 times irrigation times 0.014, and K loses column 8 times irrigation times
            ' 0.039. acid_n and acid_p are 0 unless that acid was dosed.
            Pt = NPK_dgv.Item(3, 0).Value - acid_p
            Nt = NPK_dgv.Item(2, 0).Value - water_comp_dgv.Item(4, 0).Value.ToString * irrigation_nad.Value * 0.014 - acid_n
            Kt = NPK_dgv.Item(4, 0).Value - water_comp_dgv.Item(8, 0).Value.ToString * irrigation_nad.Value * 0.039

            i = 1
            ' Product 1 covers all of P.
            rate_product(1, 1) = Str(Round(Pt / cp(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
            name_product(1, 1) = Trim(name_fert(i))
            cost_product(ijk, 1) = rate_product(ijk, 1) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
            index_product(ijk, 1) = i
            ' Product 1 also carries nitrogen. Its amount, Pt/cp(1), times cn(1), comes off the N
            ' still to supply before the nitrogen product is sized.
            Nt = Nt - Pt / cp(i) * cn(i)
            i = 3
            rate_product(1, 2) = Str(Round(Nt / cn(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
            name_product(1, 2) = Trim(name_fert(i))
            cost_product(ijk, 2) = rate_product(ijk, 2) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
            index_product(ijk, 2) = i
            i = 8
            rate_product(1, 3) = Str(Round(Kt / ck(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
            name_product(1, 3) = Trim(name_fert(i))
            cost_product(ijk, 3) = rate_product(ijk, 3) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
            index_product(ijk, 3) = i

            ijk = 2

            Pt = NPK_dgv.Item(3, 0).Value - acid_p
            Nt = NPK_dgv.Item(2, 0).Value - water_comp_dgv.Item(4, 0).Value.ToString * irrigation_nad.Value * 0.014 - acid_n
            Kt = NPK_dgv.Item(4, 0).Value - water_comp_dgv.Item(8, 0).Value.ToString * irrigation_nad.Value * 0.039

            ' Case 2 uses product 2 for P. Product 2 carries potassium, so K rather than N is
            ' reduced before product 8 is sized.
            i = 2
            rate_product(2, 1) = Str(Round(Pt / cp(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
            name_product(2, 1) = Trim(name_fert(i))
            cost_product(ijk, 1) = rate_product(ijk, 1) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
            index_product(ijk, 1) = i
            Kt = Kt - Pt / cp(i) * ck(i)
            i = 3
            rate_product(2, 2) = Str(Round(Nt / cn(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
            name_product(2, 2) = Trim(name_fert(i))
            cost_product(ijk, 2) = rate_product(ijk, 2) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
            index_product(ijk, 2) = i
            i = 8
            rate_product(2, 3) = Str(Round(Kt / ck(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
            name_product(2, 3) = Trim(name_fert(i))
            cost_product(ijk, 3) = rate_product(ijk, 3) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
            index_product(ijk, 3) = i
            ijk = 3
            ' Case 3 reads its targets from entry 2 of the fertilizer_1 arrays instead of NPK_dgv,
            ' with the same water and acid deductions.
            Pt = fertilizer_1.p(2) - acid_p
            Nt = fertilizer_1.N(2) - water_comp_dgv.Item(4, 0).Value.ToString * irrigation_nad.Value * 0.014 - acid_n
            Kt = fertilizer_1.k(2) - water_comp_dgv.Item(8, 0).Value.ToString * irrigation_nad.Value * 0.039

            i = 1
            rate_product(3, 1) = Str(Round(Pt / cp(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
            name_product(3, 1) = Trim(name_fert(i))
            cost_product(ijk, 1) = rate_product(ijk, 1) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
            index_product(ijk, 1) = i
            Nt = Nt - Pt / cp(i) * cn(i)
            ' Cases 3 and 4 use product 11 for nitrogen, where cases 1 and 2 use product 3.
            i = 11
            rate_product(3, 2) = Str(Round(Nt / cn(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
            name_product(3, 2) = Trim(name_fert(i))
            cost_product(ijk, 2) = rate_product(ijk, 2) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
            index_product(ijk, 2) = i
            i = 8
            rate_product(3, 3) = Str(Round(Kt / ck(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
            name_product(3, 3) = Trim(name_fert(i))
            cost_product(ijk, 3) = rate_product(ijk, 3) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
            index_product(ijk, 3) = i
            ijk = 4
            Pt = NPK_dgv.Item(3, 0).Value - acid_p
            Nt = NPK_dgv.Item(2, 0).Value - water_comp_dgv.Item(4, 0).Value.ToString * irrigation_nad.Value * 0.014 - acid_n
            Kt = NPK_dgv.Item(4, 0).Value - water_comp_dgv.Item(8, 0).Value.ToString * irrigation_nad.Value * 0.039

            i = 2
            rate_product(4, 1) = Str(Round(Pt / cp(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
            name_product(4, 1) = Trim(name_fert(i))
            cost_product(ijk, 1) = rate_product(ijk, 1) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
            index_product(ijk, 1) = i
            Kt = Kt - Pt / cp(i) * ck(i)
            i = 11
            rate_product(4, 2) = Str(Round(Nt / cn(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
            name_product(4, 2) = Trim(name_fert(i))
            cost_product(ijk, 2) = rate_product(ijk, 2) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
            index_product(ijk, 2) = i
            i = 8
            rate_product(4, 3) = Str(Round(Kt / ck(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
            name_product(4, 3) = Trim(name_fert(i))
            cost_product(ijk, 3) = rate_product(ijk, 3) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
            index_product(ijk, 3) = i
            ijk = 5

            ' Cases 5 to 8 follow the pattern of type II case 3 after the P product. Product 6 is
            ' dosed up to the first nutrient it fills, then a nitrogen product covers the rest if
            ' K is met, or product 8 if it is not. Cases 5 and 6 use P product 1, and cases 7 and
            ' 8 use P product 2. The nitrogen product is 11 in cases 5 and 8 and 3 in cases 6 and
            ' 7.
            Pt = NPK_dgv.Item(3, 0).Value - acid_p
            Nt = NPK_dgv.Item(2, 0).Value - water_comp_dgv.Item(4, 0).Value.ToString * irrigation_nad.Value * 0.014 - acid_n
            Kt = NPK_dgv.Item(4, 0).Value - water_comp_dgv.Item(8, 0).Value.ToString * irrigation_nad.Value * 0.039

            i = 1
            rate_product(5, 1) = Str(Round(Pt / cp(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
            name_product(5, 1) = Trim(name_fert(i))
            cost_product(ijk, 1) = rate_product(ijk, 1) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
            index_product(ijk, 1) = i
            Nt = Nt - Pt / cp(i) * cn(i)
            i = 6
            tot1 = Min(Kt / ck(i), Nt / cn(i))
            rate_product(5, 2) = Str(Round(tot1 / irrigation_nad.Value * dilution_factor_nad.Value, 2))
            name_product(5, 2) = Trim(name_fert(i))
            cost_product(ijk, 2) = rate_product(ijk, 2) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
            index_product(ijk, 2) = i
            Nt = Nt - tot1 * cn(i)
            Kt = Kt - tot1 * ck(i)
            If (Kt < 0.1) Then
                i = 11
                rate_product(5, 3) = Str(Round(Nt / cn(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
                name_product(5, 3) = Trim(name_fert(i))
                cost_product(ijk, 3) = rate_product(ijk, 3) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
                index_product(ijk, 3) = i
            Else
                i = 8
                rate_product(5, 3) = Str(Round(Kt / ck(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
                name_product(5, 3) = Trim(name_fert(i))
                cost_product(ijk, 3) = rate_product(ijk, 3) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
                index_product(ijk, 3) = i
            End If
            '
            ijk = 6
            Pt = NPK_dgv.Item(3, 0).Value - acid_p
            Nt = NPK_dgv.Item(2, 0).Value - water_comp_dgv.Item(4, 0).Value.ToString * irrigation_nad.Value * 0.014 - acid_n
            Kt = NPK_dgv.Item(4, 0).Value - water_comp_dgv.Item(8, 0).Value.ToString * irrigation_nad.Value * 0.039

            i = 1
            rate_product(6, 1) = Str(Round(Pt / cp(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
            name_product(6, 1) = Trim(name_fert(i))
            cost_product(ijk, 1) = rate_product(ijk, 1) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
            index_product(ijk, 1) = i
            Nt = Nt - Pt / cp(i) * cn(i)

            i = 6
            tot1 = Min(Kt / ck(i), Nt / cn(i))
            rate_product(6, 2) = Str(Round(tot1 / irrigation_nad.Value * dilution_factor_nad.Value, 2))
            name_product(6, 2) = Trim(name_fert(i))
            cost_product(ijk, 2) = rate_product(ijk, 2) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
            index_product(ijk, 2) = i
            Nt = Nt - tot1 * cn(i)
            Kt = Kt - tot1 * ck(i)

            ' The test is the same as in case 5, but the leftover nitrogen here goes to product 3.
            If (Kt < 0.1) Then
                i = 3
                rate_product(6, 3) = Str(Round(Nt / cn(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
                name_product(6, 3) = Trim(name_fert(i))
                cost_product(ijk, 3) = rate_product(ijk, 3) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
                index_product(ijk, 3) = i
            Else
                i = 8
                rate_product(6, 3) = Str(Round(Kt / ck(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
                name_product(6, 3) = Trim(name_fert(i))
                cost_product(ijk, 3) = rate_product(ijk, 3) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
                index_product(ijk, 3) = i
            End If
            '
            ijk = 7

            Pt = NPK_dgv.Item(3, 0).Value - acid_p
            Nt = NPK_dgv.Item(2, 0).Value - water_comp_dgv.Item(4, 0).Value.ToString * irrigation_nad.Value * 0.014 - acid_n
            Kt = NPK_dgv.Item(4, 0).Value - water_comp_dgv.Item(8, 0).Value.ToString * irrigation_nad.Value * 0.039

            i = 2
            rate_product(7, 1) = Str(Round(Pt / cp(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
            name_product(7, 1) = Trim(name_fert(i))
            cost_product(ijk, 1) = rate_product(ijk, 1) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
            index_product(ijk, 1) = i
            Kt = Kt - Pt / cp(i) * ck(i)

            i = 6
            tot1 = Min(Kt / ck(i), Nt / cn(i))
            rate_product(7, 2) = Str(Round(tot1 / irrigation_nad.Value * dilution_factor_nad.Value, 2))
            name_product(7, 2) = Trim(name_fert(i))
            cost_product(ijk, 2) = rate_product(ijk, 2) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
            index_product(ijk, 2) = i
            Nt = Nt - tot1 * cn(i)
            Kt = Kt - tot1 * ck(i)

            If (Kt < 0.1) Then
                i = 3
                rate_product(7, 3) = Str(Round(Nt / cn(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
                name_product(7, 3) = Trim(name_fert(i))
                cost_product(ijk, 3) = rate_product(ijk, 3) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
                index_product(ijk, 3) = i
            Else
                i = 8
                rate_product(7, 3) = Str(Round(Kt / ck(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
                name_product(7, 3) = Trim(name_fert(i))
                cost_product(ijk, 3) = rate_product(ijk, 3) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
                index_product(ijk, 3) = i
            End If
            '
            ijk = 8

            Pt = NPK_dgv.Item(3, 0).Value - acid_p
            Nt = NPK_dgv.Item(2, 0).Value - water_comp_dgv.Item(4, 0).Value.ToString * irrigation_nad.Value * 0.014 - acid_n
            Kt = NPK_dgv.Item(4, 0).Value - water_comp_dgv.Item(8, 0).Value.ToString * irrigation_nad.Value * 0.039
            i = 2
            rate_product(8, 1) = Str(Round(Pt / cp(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
            name_product(8, 1) = Trim(name_fert(i))
            cost_product(ijk, 1) = rate_product(ijk, 1) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
            index_product(ijk, 1) = i
            Kt = Kt - Pt / cp(i) * ck(i)

            i = 6
            tot1 = Min(Kt / ck(i), Nt / cn(i))
            rate_product(8, 2) = Str(Round(tot1 / irrigation_nad.Value * dilution_factor_nad.Value, 2))
            name_product(8, 2) = Trim(name_fert(i))
            cost_product(ijk, 2) = rate_product(ijk, 2) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
            index_product(ijk, 2) = i
            Nt = Nt - tot1 * cn(i)
            Kt = Kt - tot1 * ck(i)

            If (Kt < 0.1) Then
                i = 11
                rate_product(8, 3) = Str(Round(Nt / cn(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
                name_product(8, 3) = Trim(name_fert(i))
                cost_product(ijk, 3) = rate_product(ijk, 3) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
                index_product(ijk, 3) = i
            Else
                i = 8
                rate_product(8, 3) = Str(Round(Kt / ck(i) / irrigation_nad.Value * dilution_factor_nad.Value, 2))
                name_product(8, 3) = Trim(name_fert(i))
                cost_product(ijk, 3) = rate_product(ijk, 3) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(i)
                index_product(ijk, 3) = i
            End If

        End If
        '
        '........... end of fertilizer type and calculations
        '
        For ijk = 1 To ncases(Option_NPK_clb.SelectedIndex)
            ' Every case's cost starts from the acid cost, which is the same for all cases.
            all_supplies(ijk) = cost_acid
            all_potential(ijk) = 0

            ' Seeds the ion vector with the water's ions. Each value is divided by 1000, and
            ' entries 2, 4, 7 and 8 are also halved. Entries 10 and 11 start at zero. Column 9 is
            ' split in halves into entries 12 and 13. Column 10 goes in thirds, sixths and halves
            ' into entries 14 to 17.
            c_mol(1) = water_comp_dgv.Item(0, 0).Value.ToString / 1000
            c_mol(2) = water_comp_dgv.Item(1, 0).Value.ToString / 2 / 1000
            c_mol(3) = water_comp_dgv.Item(2, 0).Value.ToString / 1000
            c_mol(4) = water_comp_dgv.Item(3, 0).Value.ToString / 2 / 1000
            c_mol(5) = water_comp_dgv.Item(4, 0).Value.ToString / 1000
            c_mol(6) = water_comp_dgv.Item(5, 0).Value.ToString / 1000
            c_mol(7) = water_comp_dgv.Item(6, 0).Value.ToString / 2 / 1000
            c_mol(8) = water_comp_dgv.Item(7, 0).Value.ToString / 2 / 1000
            c_mol(9) = water_comp_dgv.Item(8, 0).Value.ToString / 1000
            c_mol(10) = 0
            c_mol(11) = 0
            c_mol(12) = water_comp_dgv.Item(9, 0).Value.ToString / 1000 / 2
            c_mol(13) = water_comp_dgv.Item(9, 0).Value.ToString / 1000 / 2
            c_mol(14) = water_comp_dgv.Item(10, 0).Value.ToString / 1000 / 3
            c_mol(15) = water_comp_dgv.Item(10, 0).Value.ToString / 1000 / 6
            c_mol(16) = water_comp_dgv.Item(10, 0).Value.ToString / 1000 / 2
            c_mol(17) = water_comp_dgv.Item(10, 0).Value.ToString / 1000 / 2


            ' Only slots 1 to 6 are summed here; the acid in slot 0 is counted through acid_n,
            ' acid_p, acid_s and cost_acid instead. Each total is content times product per unit
            ' of water times irrigation, the inverse of the rate formula.
            For prod = 1 To 6
                tot_cn(ijk) = tot_cn(ijk) + cn(index_product(ijk, prod)) * rate_product(ijk, prod) / dilution_factor_nad.Value * irrigation_nad.Value
                tot_cp(ijk) = tot_cp(ijk) + cp(index_product(ijk, prod)) * rate_product(ijk, prod) / dilution_factor_nad.Value * irrigation_nad.Value
                tot_ck(ijk) = tot_ck(ijk) + ck(index_product(ijk, prod)) * rate_product(ijk, prod) / dilution_factor_nad.Value * irrigation_nad.Value
                tot_cc(ijk) = tot_cc(ijk) + cca(index_product(ijk, prod)) * rate_product(ijk, prod) / dilution_factor_nad.Value * irrigation_nad.Value
                tot_cmg(ijk) = tot_cmg(ijk) + cmg(index_product(ijk, prod)) * rate_product(ijk, prod) / dilution_factor_nad.Value * irrigation_nad.Value
                tot_cs(ijk) = tot_cs(ijk) + cs(index_product(ijk, prod)) * rate_product(ijk, prod) / dilution_factor_nad.Value * irrigation_nad.Value
                ' A negative rate, left where the acid or another product already covers the
                ' nutrient, is shown blank and costs nothing.
                If (rate_product(ijk, prod) > 0) Then all_supplies(ijk) = all_supplies(ijk) + rate_product(ijk, prod) / dilution_factor_nad.Value * irrigation_nad.Value * price_product(index_product(ijk, prod))
                If (rate_product(ijk, prod) > 0) Then
                    ' Ionic potential is product per unit of water over its equivalent weight,
                    ' times eqmol, times 1000. Example: rate 200, dilution 100, eq_weight 101 and
                    ' eqmol 1 give 2/101*1000 = 19.8, which adds 1.98 to the EC at the end.
                    all_potential(ijk) = all_potential(ijk) + rate_product(ijk, prod) / dilution_factor_nad.Value / eq_weight(index_product(ijk, prod)) * eqmol(index_product(ijk, prod)) * 1000
                End If
                ' Adds each product's ions, weighted by the stock rate and divided by the atomic
                ' weight. Entries 3, 4 and 6 keep their water values.
                c_mol(1) = c_mol(1) + ccl(index_product(ijk, prod)) * rate_product(ijk, prod) / 35.5
                c_mol(2) = c_mol(2) + cs(index_product(ijk, prod)) * rate_product(ijk, prod) / 32
                c_mol(5) = c_mol(5) + cno3(index_product(ijk, prod)) * rate_product(ijk, prod) / 14
                c_mol(7) = c_mol(7) + cmg(index_product(ijk, prod)) * rate_product(ijk, prod) / 24.3
                c_mol(8) = c_mol(8) + cca(index_product(ijk, prod)) * rate_product(ijk, prod) / 40.1
                c_mol(9) = c_mol(9) + ck(index_product(ijk, prod)) * rate_product(ijk, prod) / 39.1
                c_mol(10) = c_mol(10) + cnh4(index_product(ijk, prod)) * rate_product(ijk, prod) / 14
                c_mol(11) = c_mol(11) + cp(index_product(ijk, prod)) * rate_product(ijk, prod) / 31
                c_mol(12) = c_mol(12) + cmn(index_product(ijk, prod)) * rate_product(ijk, prod) / 54.94
                c_mol(13) = c_mol(13) + cfe(index_product(ijk, prod)) * rate_product(ijk, prod) / 55.85
                c_mol(14) = c_mol(14) + cb(index_product(ijk, prod)) * rate_product(ijk, prod) / 10.8
                c_mol(15) = c_mol(15) + cmo(index_product(ijk, prod)) * rate_product(ijk, prod) / 96
                c_mol(16) = c_mol(16) + ccu(index_product(ijk, prod)) * rate_product(ijk, prod) / 63.55
                c_mol(17) = c_mol(17) + czn(index_product(ijk, prod)) * rate_product(ijk, prod) / 65.4
            Next

            ' Each unordered pair of dosed slots 0 to 6 is checked once, looking at both
            ' directions of the incomp table. Messages are stored from position 1 upward.
            n_incomp(ijk) = 0
            For prod = 0 To 6
                For klm2 = prod + 1 To 6
                    If (rate_product(ijk, prod) > 0 And rate_product(ijk, klm2) > 0) Then
                        If ((incomp(index_product(ijk, prod), index_product(ijk, klm2)) = 1) Or (incomp(index_product(ijk, klm2), index_product(ijk, prod)) = 1)) Then
                            n_incomp(ijk) = n_incomp(ijk) + 1
                            text_incomp(ijk, n_incomp(ijk)) = name_product(ijk, prod) & " is incompatible with " & name_product(ijk, klm2)
                        End If
                    End If
                Next
            Next
            ' Tank contents are rebuilt from empty for every case.
            For itank = 1 To 4
                tank_count(itank) = 0
                For iprod = 1 To 10
                    compo(itank, iprod) = 0
                Next
            Next

            ' First-fit placement: each slot 0 to 6 goes into the lowest-numbered tank whose
            ' current products are all compatible with it both ways. A slot that fits no tank gets
            ' no new tank_number.
            For prod = 0 To 6
                For itank = 1 To 4
                    icount = 0
                    For iprod = 1 To tank_count(itank)
                        If (incomp(index_product(ijk, prod), compo(itank, iprod)) = 0 And incomp(compo(itank, iprod), index_product(ijk, prod)) = 0) Then
                            icount = icount + 1

                        End If
                    Next
                    ' icount counts the compatible residents, so equality with tank_count means
                    ' none of them conflicts. An empty tank always qualifies, because both counts
                    ' are 0.
                    If (icount = tank_count(itank)) Then
                        tank_count(itank) = tank_count(itank) + 1
                        compo(itank, tank_count(itank)) = index_product(ijk, prod)
                        rate_tank(itank, tank_count(itank)) = rate_product(ijk, prod)
                        name_tank(itank, tank_count(itank)) = name_product(ijk, prod)
                        tank_number(ijk, prod) = itank
                        ' This exits only the tank loop, so the next slot starts again at tank 1.
                        Exit For
                    End If
                Next
            Next
            '

            If (all_supplies(ijk) > 0) Then
                ' Runs only when the case costs something.
                For itank = 1 To 4
                    If (tank_count(itank) <> 0) Then

                        ' Resets entries 1 to 11 to the water alone for each tank, so each tank is
                        ' judged on its own products.
                        c_mol(1) = water_comp_dgv.Item(0, 0).Value.ToString / 1000
                        c_mol(2) = water_comp_dgv.Item(1, 0).Value.ToString / 2 / 1000
                        c_mol(3) = water_comp_dgv.Item(2, 0).Value.ToString / 1000
                        c_mol(4) = water_comp_dgv.Item(3, 0).Value.ToString / 2 / 1000
                        c_mol(5) = water_comp_dgv.Item(4, 0).Value.ToString / 1000
                        c_mol(6) = water_comp_dgv.Item(5, 0).Value.ToString / 1000
                        c_mol(7) = water_comp_dgv.Item(6, 0).Value.ToString / 2 / 1000
                        c_mol(8) = water_comp_dgv.Item(7, 0).Value.ToString / 2 / 1000
                        c_mol(9) = water_comp_dgv.Item(8, 0).Value.ToString / 1000
                        c_mol(10) = 0
                        c_mol(11) = 0
                        For l = 1 To tank_count(itank)

                            c_mol(1) = c_mol(1) + ccl(compo(itank, l)) * rate_tank(itank, l) / 35.5
                            c_mol(2) = c_mol(2) + cs(compo(itank, l)) * rate_tank(itank, l) / 32
                            c_mol(5) = c_mol(5) + cno3(compo(itank, l)) * rate_tank(itank, l) / 14
                            c_mol(7) = c_mol(7) + cmg(compo(itank, l)) * rate_tank(itank, l) / 24.3
                            c_mol(8) = c_mol(8) + cca(compo(itank, l)) * rate_tank(itank, l) / 40.1
                            c_mol(9) = c_mol(9) + ck(compo(itank, l)) * rate_tank(itank, l) / 39.1
                            c_mol(10) = c_mol(10) + cnh4(compo(itank, l)) * rate_tank(itank, l) / 14
                            c_mol(11) = c_mol(11) + cp(compo(itank, l)) * rate_tank(itank, l) / 31
                        Next
                        ' For each of the n_sol salts, the ion product c_mol(icode1)^n1_sol *
                        ' c_mol(icode2)^n2_sol is compared with kps. Each excess overwrites
                        ' sol_check, so the message names the last failing salt of the last
                        ' failing tank. Example: exponents 1 and 1 with concentrations 0.02 and
                        ' 0.05 give 0.001, which fails against a kps of 0.0005.
                        For l = 1 To n_sol
                            qs = c_mol(icode1(l)) ^ n1_sol(l) * c_mol(icode2(l)) ^ n2_sol(l)
                            If (qs > kps(l)) Then
                                sol_check(ijk) = vs(116) & "  " & name_sol(l) & "   " & vs(117) & "  " & itank
                            End If
                        Next
                    End If
                Next

            End If
        Next

        '
        For ijk = 1 To ncases(Option_NPK_clb.SelectedIndex)
            ' This is the remaining balance per case: the target minus what the products, the acid
            ' and the water deliver. The sulfur, calcium and magnesium targets come from entry 2
            ' of fertilizer_1, and the water's sulfate, calcium and magnesium are halved before
            ' weighting. ne joins these amounts with commas, with quote characters between some
            ' fields.
            Nt = NPK_dgv.Item(2, 0).Value - tot_cn(ijk) - acid_n - water_comp_dgv.Item(4, 0).Value.ToString * irrigation_nad.Value * 0.014
            Pt = NPK_dgv.Item(3, 0).Value - tot_cp(ijk) - acid_p

            Kt = NPK_dgv.Item(4, 0).Value - tot_ck(ijk) - water_comp_dgv.Item(8, 0).Value.ToString * irrigation_nad.Value * 0.039
            Ft = fertilizer_1.sulfur(2) - tot_cs(ijk) - acid_s - water_comp_dgv.Item(1, 0).Value.ToString * irrigation_nad.Value * 0.032 / 2
            calcium = fertilizer_1.calcium(2) - tot_cc(ijk) - water_comp_dgv.Item(7, 0).Value.ToString * irrigation_nad.Value * 0.04 / 2
            magnesium = fertilizer_1.magnesium(2) - tot_cmg(ijk) - water_comp_dgv.Item(6, 0).Value.ToString * irrigation_nad.Value * 0.0243 / 2
            ne = Str(Nt) & "," & Str(Pt) & ",," & Str(Kt) & "," & Chr(34) & "," & Str(calcium) & "," & Chr(34) & "," & Str(magnesium) & "," & Chr(34) & "," & Str(Ft)
            icount = n_incomp(ijk)
        Next
        '
        '............ rounding rates
        '

        For ijk = 1 To ncases(Option_NPK_clb.SelectedIndex)
            ' Only dosed slots get a short name and a rounded rate. Str puts a leading space
            ' before positive numbers.
            For l = 0 To 6
                If rate_product(ijk, l) > 0 Then
                    f_name(ijk, l) = short_name_fert(index_product(ijk, l))
                    f_rate(ijk, l) = Str(Round(rate_product(ijk, l), 2))
                Else
                    f_name(ijk, l) = ""
                    f_rate(ijk, l) = ""
                End If
            Next
            ' The EC estimate is the potential over 10 plus the water's EC. It is left blank when
            ' not positive.
            ec_r_sol = all_potential(ijk) / 10 + ec_irr
            If (ec_r_sol > 0) Then
                str_ec = Str(Round(ec_r_sol, 2))
            Else
                str_ec = ""
            End If

            If (all_supplies(ijk) > 0) Then
                ' Round with no digits rounds half to even, so 12.5 gives 12. cost_code uses Trim
                ' to drop Str's leading space and is left-padded to four digits, so 57 becomes
                ' "0057". Costs of 10000 or more keep all their digits.
                str_cost = Str(Round(all_supplies(ijk)))
                cost_code = Trim(Str(Round(all_supplies(ijk))))
                If (cost_code.Length = 1) Then
                    cost_code = "000" & cost_code
                End If
                If (cost_code.Length = 2) Then
                    cost_code = "00" & cost_code
                End If
                If (cost_code.Length = 3) Then
                    cost_code = "0" & cost_code
                End If
            Else
                str_cost = ""
                ' A zero cost gets a blank cost cell and code "0000".
                cost_code = "0000"
            End If

            ' Switches to the tab page at index 2 as each row is added.
            TabControl1.SelectedIndex = 2
            ' The row has eighteen cells: names and rates of slots 0 to 6 in columns 0 to 13, then
            ' cost, EC, an empty column 16 that the solubility warning colors, and the cost code.
            Dim row As String() = {f_name(ijk, 0), f_rate(ijk, 0), f_name(ijk, 1), f_rate(ijk, 1), f_name(ijk, 2), f_rate(ijk, 2), f_name(ijk, 3), f_rate(ijk, 3), f_name(ijk, 4), f_rate(ijk, 4), f_name(ijk, 5), f_rate(ijk, 5), f_name(ijk, 6), f_rate(ijk, 6), str_cost, str_ec, "", cost_code}
            ' Inserted on top, so the cases are the first rows even after an earlier run's rows.
            output_dgv.Rows.Insert(ijk - 1, row)

        Next

        '...................................... set colors to distinguish different tanks.

        For ijk = 1 To ncases(Option_NPK_clb.SelectedIndex)
            For l = 0 To 6
                ' Even columns hold names, odd columns rates. Case ijk is row ijk-1.
                c_column_name = 2 * l
                f_column_name = 2 * l + 1
                ' The name cell's tooltip shows the full product name, while the cell itself shows
                ' the short name.
                output_dgv(c_column_name, ijk - 1).ToolTipText = name_product(ijk, l)
                If (rate_product(ijk, l) > 0) Then
                    ' Tank 1 is light blue, 2 light salmon and 3 light green; any other tank
                    ' number gives yellow. Undosed slots are white.
                    If (tank_number(ijk, l) = 1) Then
                        output_dgv(f_column_name, ijk - 1).Style.BackColor = Drawing.Color.LightBlue
                        output_dgv(c_column_name, ijk - 1).Style.BackColor = Drawing.Color.LightBlue
                    ElseIf (tank_number(ijk, l) = 2) Then
                        output_dgv(f_column_name, ijk - 1).Style.BackColor = Drawing.Color.LightSalmon
                        output_dgv(c_column_name, ijk - 1).Style.BackColor = Drawing.Color.LightSalmon
                    ElseIf (tank_number(ijk, l) = 3) Then
                        output_dgv(f_column_name, ijk - 1).Style.BackColor = Drawing.Color.LightGreen
                        output_dgv(c_column_name, ijk - 1).Style.BackColor = Drawing.Color.LightGreen
                    Else
                        output_dgv(f_column_name, ijk - 1).Style.BackColor = Drawing.Color.Yellow
                        output_dgv(c_column_name, ijk - 1).Style.BackColor = Drawing.Color.Yellow

                    End If
                Else
                    output_dgv(f_column_name, ijk - 1).Style.BackColor = Drawing.Color.White
                    output_dgv(c_column_name, ijk - 1).Style.BackColor = Drawing.Color.White
                End If

            Next

            ' A failed solubility test colors column 16 red and puts the message into its tooltip.
            If (sol_check(ijk) <> "ok") Then
                output_dgv(16, ijk - 1).Style.BackColor = Drawing.Color.Red
                output_dgv(16, ijk - 1).ToolTipText = sol_check(ijk)

            End If
        Next
        output_dgv.ClearSelection()
        '
        sort_solutions()
        ' Runs after sort_solutions, once every case row is inserted and shaded.
        write_csv()
        '
    End Sub
End Class
