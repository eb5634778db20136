''' <summary>
''' Works out one year's fertilizer recommendation for the second crop of a two-crop rotation. main
''' first copies crop, soil and residue inputs from all_forms into the module arrays, turning
''' percentages into fractions. It then builds an N balance from the crop's uptake, the previous
''' crop's residue credit, the soil supply and any fixation. It sets P and K by the chosen strategy
''' and works out Ca, Mg and S as exported amounts. Results land at index j in N, p, k, sulfur,
''' calcium and magnesium, so the form fields must be filled before main is called.
''' </summary>
Module fertilizer_1
    'main module, does the calculations
    Public n_rotation, n_fix, tillage, strategy, burn As Integer
    Public n_fix_per, som As Single
    Public crop_type(20), crop_name(20) As String
    Public dm_h(200), dm_r(200), n_h(200), p_h(200), k_h(200), n_r(200), p_r(200), k_r(200) As Single
    Public N(20), p(20), k(20), ca(20), mg(20), s(20) As Single
    ''' <summary>
    ''' Indexed by crop position and probability class; main fills only class 5 of crop 2.
    ''' </summary>
    Public n_fert_i(9, 9) As Single 'indivudual year n fertilizer and by element
    Public P_conc_soil, K_conc_soil As Single
    Public ca_harv(200), mg_harv(200), s_harv(200), ca_res(200), mg_res(200), s_res(200) As Single
    Public n_harv(20), P_harv(20), k_harv(20), n_res(20), P_res(20), k_res(20), y(20), h_i(20), fres(20) As Single
    Public dmh(20), dmr(20) As Single
    Public n_min(20), n_max(20) As Single
    ''' <summary>
    ''' True when the residue's Ca, Mg and S concentrations are all positive, or when all residue is
    ''' returned.
    ''' </summary>
    Public CaMgS(20) As Boolean
    Public Ca_exported(20), Mg_exported(20), S_exported(20), sulfur(20), calcium(20), magnesium(20) As Single

    Public Sub main()

        'some of the constants
        Dim P_min_v() As Single = {0, 8, 10, 10, 10, 10, 10, 12} 'Target value for Olsen-P MAF bulletin 231, table 8 
        Dim P_min_bal() As Single = {0, 10, 12, 12, 12, 12, 20} 'Minimum value for which P balance is not applied 
        Dim k_min_v() As Single = {0, 100, 150, 150, 150, 150, 200} 'Target value for exchangeable K 
        Dim k_min_bal() As Single = {0, 100, 175, 175, 175, 175, 300} 'Minimum value for which K balance is not applied 
        Dim f_convert_p() As Single = {0, 1.1, 1.1, 1.5, 1.5, 2, 2.5}
        Dim f_convert_k() As Single = {0, 1.2, 1.2, 1.7, 1.7, 2, 5}
        Dim soil_den() As Single = {0, 1.68, 1.56, 1.43, 1.41, 1.31, 1.21} 'soil density t/m3 
        Dim K_ca As Single = 0.8
        Dim K_mg As Single = 0.8
        ' The same depth factor also serves the K build-up formula.
        Dim P_conc_soil_layer As Single = 0.3
        Dim n_type_soil As Integer 'soil type ID 
        Dim n_fix_c(20) As Integer 'if crops fixes n 
        Dim j, i, m As Integer
        Dim p_target, k_target, k_convert As Single
        ' Class 5 is 0, so the yield at class 5 equals the entered mean yield.
        Dim cv() As Single = {0, -1.29, -0.84, -0.525, -0.25, 0, 0.25, 0.525, 0.84, 1.29} '10% probability distribution
        Dim Y_base_N As Single = 10 'base rate of N avaialble from soil organic matter
        Dim N_fert_base_N As Single = 10 'base rate of n fertilizer
        Dim N_fix_fact As Single = 0.2 'rate of n fixation along with yield 
        Dim N_som_fact As Single = 0.2 'rate of n mineralization from som
        Dim avg, avg_prev, nfix, den_soil As Single
        Dim y_ncl(9) As Single
        Dim p_fact As Single
        Dim SOMs() As Single = {0, 0.2, 0.15, 0.1, 0.08, 0.05, 0.02} 'values of som proportion
        Dim dmh_ncl, dmr_ncl, dmh_prev, n_h_ncl, n_r_ncl, n_h_prev, n_r_prev, fco2_ncl, n_fert_ncl As Single
        Dim p_r_ncl, k_r_ncl, p_max, k_max As Single

        n_rotation = 2
        som = all_forms.som
        j = 2       'first n_rotation
        ' This loop overwrites the j set just above; inputs are given in percent, hence the
        ' division by 100.
        For j = 1 To 2
            n_harv(j) = all_forms.n_harv(j) / 100
            P_harv(j) = all_forms.P_harv(j) / 100
            k_harv(j) = all_forms.k_harv(j) / 100
            n_res(j) = all_forms.n_res(j) / 100
            P_res(j) = all_forms.P_res(j) / 100
            k_res(j) = all_forms.k_res(j) / 100
            ca_harv(j) = all_forms.ca_harv(j) / 100
            mg_harv(j) = all_forms.mg_harv(j) / 100
            s_harv(j) = all_forms.s_harv(j) / 100
            ca_res(j) = all_forms.ca_res(j) / 100
            mg_res(j) = all_forms.mg_res(j) / 100
            s_res(j) = all_forms.s_res(j) / 100
            y(j) = all_forms.y(j)
            h_i(j) = all_forms.h_i(j) / 100
            fres(j) = all_forms.fres(j) / 100
            crop_type(j) = all_forms.crop_type(j)
            dmh(j) = all_forms.dmh(j) / 100
            dmr(j) = all_forms.dmr(j) / 100
            n_fix_c(j) = all_forms.n_fix_c(j)
            n_min(j) = all_forms.n_n(j) / 100
            n_max(j) = all_forms.n_x(j) / 100
            crop_name(j) = all_forms.crop_name(j)
        Next
        ' Only crop 2 is calculated; m then points to crop 1 as the preceding crop.
        j = 2
        m = 1
        ' Zero residue concentrations of the current crop get small defaults, so residue export is
        ' never counted as nil.
        If P_res(j) = 0 Then P_res(j) = 0.001
        If k_res(j) = 0 Then k_res(j) = 0.01
        If ca_res(j) = 0 Then ca_res(j) = 0.01
        If mg_res(j) = 0 Then mg_res(j) = 0.0036
        If s_res(j) = 0 Then s_res(j) = 0.0024
        ' These locals hide the module fields of the same names, which main therefore leaves
        ' unset.
        Dim P_conc_soil As Single = all_forms.P_conc_soil
        Dim K_conc_soil As Single = all_forms.K_conc_soil
        n_type_soil = all_forms.n_type_soil
        ' n_type_soil must lie within the tables (1 to 6 for soil_den); it also replaces the
        ' default N_som_fact.
        den_soil = soil_den(n_type_soil)
        N_som_fact = SOMs(n_type_soil)
        ' Strategies 1 and 2 aim at the target values, while 3 and 4 use the balance thresholds.
        strategy = (all_forms.strat.SelectedIndex + 1)
        If strategy = 1 Or strategy = 2 Then
            p_target = P_min_v(n_type_soil)
            k_target = k_min_v(n_type_soil)
            k_convert = f_convert_k(n_type_soil)
        Else
            p_target = P_min_bal(n_type_soil)
            k_target = k_min_bal(n_type_soil)
            k_convert = f_convert_k(n_type_soil)
        End If
        m = j - 1
        ' Wraps to the last crop of the rotation when j is the first.
        If m = 0 Then m = n_rotation
        burn = all_forms.burning(m)
        n_fix = n_fix_c(j)
        ' An unset organic matter value is treated as 2.
        If som = 0 Then som = 2
        If n_fix_c(j) = 1 Then
            If crop_type(j) = "Forage_legume" Then
                If som < 3 Then n_fix_per = 90 Else n_fix_per = 60
            Else
                If som < 3 Then n_fix_per = 80 Else n_fix_per = 50
            End If
        End If
        ' Strategies 1 and 2 price uptake at the minimum N concentration, 3 and 4 at the harvest
        ' concentration.
        If strategy = 1 Or strategy = 2 Then
            avg = n_min(j)
            avg_prev = n_min(m)
        Else
            avg = n_harv(j)
            avg_prev = n_harv(m)
        End If
        i = 5
        ' Example: yield 8 with a 20% spread would give 8 * (1 + 0.2 * 1.29) = 10.06 at class 9,
        ' but class 5 gives 8.
        y_ncl(i) = y(j) * (1 + all_forms.cv(j) / 100 * cv(i))
        dmh_ncl = y_ncl(i) * dmh(j)
        ' Residue dry matter follows from the harvest index, so a harvest of 7 at index 0.5 gives
        ' 7 of residue.
        dmr_ncl = dmh_ncl * (1 - h_i(j)) / h_i(j)
        dmh_prev = y(m) * dmh(m)
        ' The previous crop's own residue; soilless's substrate row has no harvest index and leaves
        ' none.
        Dim dmr_prev As Single = If(h_i(m) = 0, 0, dmh_prev * (1 - h_i(m)) / h_i(m))
        n_h_ncl = dmh_ncl * avg
        n_r_ncl = dmr_ncl * n_res(j)
        n_h_prev = dmh_prev * avg_prev
        n_r_prev = dmr_prev * n_res(m)
        ' Example: a non-fixing previous crop with tillage 1 gives 0.5 + 0.2 = 0.7.
        fco2_ncl = 0.5 + (0.2 * (n_fix_c(m) + all_forms.tillage))
        ' Without soil there is no residue credit, base fertilizer or organic matter
        ' mineralization.
        If all_forms.soilless_cb.Checked = True Then fco2_ncl = 0
        If all_forms.soilless_cb.Checked = True Then N_fert_base_N = 0
        If all_forms.soilless_cb.Checked = True Then N_som_fact = 0
        If crop_type(j) <> "Trees" Then
            If n_fix = 0 Then
                ' Example: uptake 100, previous residue credit 0.7 * 0.5 * 40 = 14, previous
                ' uptake 60 and N_som_fact 0.1 give (10 + 120 - 14 - 12 - 10) / 0.9 = 104.4.
                n_fert_ncl = (Y_base_N + (1 + N_fix_fact) * (n_h_ncl + n_r_ncl) - (1 - burn) * fco2_ncl * fres(m) * n_r_prev - N_fix_fact * (n_h_prev + n_r_prev) - N_fert_base_N) / (1 - N_som_fact)
            Else
                ' Fixation covers n_fix_per percent of the grossed-up uptake.
                nfix = (1 + N_fix_fact) * (n_h_ncl + n_r_ncl) * n_fix_per / 100
                n_fert_ncl = (Y_base_N + (1 + N_fix_fact) * (n_h_ncl + n_r_ncl) - (1 - burn) * fco2_ncl * fres(m) * n_r_prev - N_fix_fact * (n_h_prev + n_r_prev) - N_fert_base_N - nfix) / (1 - N_som_fact)
                If n_fert_ncl < 0 Then n_fert_ncl = 0
            End If
        Else
            If n_res(j) = 0 Then
                ' With no residue N given, tree crops use harvest N plus a residue term at 1% N,
                ' lessened by returned residue; it reuses K_ca and K_mg (both 0.8).
                n_fert_ncl = dmh_ncl * (avg + K_ca * (1 - h_i(j)) / h_i(j) * 0.01 * (1 - 0.5 * (1 - burn) * fres(m))) / K_mg
            Else
                n_fert_ncl = (Y_base_N + (1 + N_fix_fact) * (n_h_ncl + n_r_ncl) - (1 - burn) * fco2_ncl * fres(m) * n_r_prev - N_fix_fact * (n_h_prev + n_r_prev) - N_fert_base_N) / (1 - N_som_fact)
            End If
        End If
        If n_fert_ncl < 0 Then n_fert_ncl = 0
        ' The result is stored per class, and class 5 is read back as the value to report.
        n_fert_i(j, i) = n_fert_ncl
        n_fert_ncl = n_fert_i(j, 5)
        i = 1
        ' Example: a P removal of 55 gives (55 - 10) / 30 = 1.5; the factor is held within 1 to 2.
        p_fact = (dmh_ncl * P_harv(j) - 10) / 30
        If p_fact > 2 Then p_fact = 2
        If p_fact < 1 Then p_fact = 1
        p_target = p_fact * p_target
        ' Without soil no residue is returned, so all residue counts as removed.
        If all_forms.soilless_cb.Checked = True Then fres(j) = 0
        ' P removal is the harvest plus the residue left unreturned.
        p_r_ncl = dmh_ncl * P_harv(j) + dmr_ncl * (1 - fres(j)) * P_res(j)
        Ca_exported(j) = dmh_ncl * ca_harv(j) + dmr_ncl * (1 - fres(j)) * ca_res(j)
        Mg_exported(j) = dmh_ncl * mg_harv(j) + dmr_ncl * (1 - fres(j)) * mg_res(j)
        S_exported(j) = dmh_ncl * s_harv(j) + dmr_ncl * (1 - fres(j)) * s_res(j)
        If ca_res(j) > 0 And mg_res(j) > 0 And s_res(j) > 0 Then
            CaMgS(j) = True
        Else
            If fres(j) = 1 Then
                CaMgS(j) = True
            Else
                CaMgS(j) = False
            End If
        End If
        If strategy = 4 Then
            p_max = p_r_ncl
        Else
            If strategy = 1 Then
                ' A soil already above target gets no P under strategy 1.
                If P_conc_soil > p_target Then
                    p_max = 0
                Else
                    Do
                        ' The build-up is spread over i years until a year needs at most 100.
                        ' Example: density 1.43 and a gap of 36 give 154.4, so i = 2 gives 77.2.
                        p_max = 10 * den_soil * P_conc_soil_layer / i * (p_target - P_conc_soil)
                        If Not (p_max > 100) Then Exit Do
                        i = i + 1
                    Loop
                End If
            Else
                ' Strategies 2 and 3 replace removal and add build-up below target, replace
                ' removal below twice the target and half of it beyond. A removal that alone
                ' reaches the yearly 100 leaves no room for build-up, so it is replaced only.
                i = 1
                If P_conc_soil < p_target And p_r_ncl < 100 Then
                    Do
                        ' Example: removal 30, density 1.41 and a gap of 20 give 114.6, then 72.3
                        ' at i = 2; the loop ends because p_max tends to p_r_ncl as i grows.
                        p_max = p_r_ncl + 10 * den_soil * P_conc_soil_layer / i * (p_target - P_conc_soil)
                        If Not (p_max > 100) Then Exit Do
                        i = i + 1
                    Loop
                Else
                    If P_conc_soil < 2 * p_target Then
                        p_max = p_r_ncl
                    Else
                        p_max = 0.5 * p_r_ncl
                    End If
                End If
            End If
        End If
        i = 1
        ' K removal mirrors P removal and uses the same residue return.
        k_r_ncl = dmh_ncl * k_harv(j) + dmr_ncl * (1 - fres(j)) * k_res(j)
        If strategy = 4 Then
            k_max = k_r_ncl
        Else
            If strategy = 1 Then
                If K_conc_soil > k_target Then
                    k_max = 0
                Else
                    Do
                        ' Example: density 1.41, k_convert 1.7 and a gap of 50 give 359.6, so i =
                        ' 2 gives 179.8.
                        k_max = 10 * den_soil * P_conc_soil_layer * k_convert / i * (k_target - K_conc_soil)
                        If Not (k_max > 275) Then Exit Do
                        i = i + 1
                    Loop
                End If
            Else
                i = 1
                ' As for P, with the yearly 275.
                If K_conc_soil < k_target And k_r_ncl < 275 Then
                    Do
                        k_max = k_r_ncl + 10 * den_soil * P_conc_soil_layer * k_convert / i * (k_target - K_conc_soil)
                        If Not (k_max > 275) Then Exit Do
                        i = i + 1
                    Loop
                Else
                    If K_conc_soil < 2 * k_target Then
                        k_max = k_r_ncl
                    Else
                        k_max = 0.5 * k_r_ncl
                    End If
                End If
            End If
        End If
        'final transfer into ouput values
        N(j) = n_fert_ncl
        ' Without soil, P and K simply replace removal, whatever the strategy.
        If all_forms.soilless_cb.Checked = True Then
            p(j) = p_r_ncl
            k(j) = k_r_ncl
        Else
            p(j) = p_max
            k(j) = k_max
        End If
        ' Ca, Mg and S are reported as removal for every strategy.
        sulfur(j) = S_exported(j)
        calcium(j) = Ca_exported(j)
        magnesium(j) = Mg_exported(j)
    End Sub
End Module
