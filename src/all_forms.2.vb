' Partial form class that declares, as public fields, the fixed-size arrays of crop, soil,
' fertilizer, tank and product data that the form's other code reads and fills, plus the print
' document and preview objects. The constructor only runs InitializeComponent, and Dispose
' releases the designer components before disposing the base form.
Imports System.Drawing.Printing
Imports System.ComponentModel

Partial Public Class all_forms
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Visual Basic array bounds are upper indexes, so each array here holds one more element than
    ''' its number; type_name(90) has 91 slots, indexed 0 to 90.
    ''' </summary>
    Public type_name(90), short_name_fert(90), latin_name(900) As String
    Public crops_per_type(90), n_crop_rot(20), burning(20), cv(200), icode1(200), icode2(200), n1_sol(200), n2_sol(200) As Integer
    Public crop_v(20, 90) As String
    Public crop_rot(20) As String
    Public name_crop(200) As String
    Public type_crop(200) As String
    Public harvested(200) As String
    Public residue(200) As String
    Public crop_type(20) As String
    Public crop_name(20) As String
    Public name_sol(200) As String
    Public vs(900) As String
    Public N_min(200) As Single
    Public N_max(200) As Single
    Public hi_est(200) As Single
    Public fres_est(200) As Single
    Public kps(200) As Single
    Public soil_textures(6) As String
    Public cero As String = "0"
    ''' <summary>
    ''' Twelve factors, indexed 0 to 11, so an option index above 11 raises
    ''' IndexOutOfRangeException.
    ''' </summary>
    Public factor_option_P() As Single = {1, 0.2, 0.36, 0.47, 0.48, 0.49, 0.52, 1.5, 1.6, 3.8, 15, 25}
    Public n_harv(20), P_harv(20), k_harv(20), n_res(20), P_res(20), k_res(20), y(20), h_i(20), fres(20), dmh(20), dmr(20), n_x(20), n_n(20) As Single
    Public cn(900), cp(900), ck(900), price_fert(900), cca(900), cmg(900), cs(900), cno3(900), cnh4(900), cna(900), ccl(900) As Single
    Public cnz(900), cpz(900), ckz(900), ccaz(900), cmgz(900), csz(900), price_fertz(900) As Single
    ''' <summary>
    ''' Four fixed values, read by index 0 to 3.
    ''' </summary>
    Public ncases() As Integer = {2, 3, 8, 12}
    Public c_mol(20) As Single
    Public rate_tank(4, 20) As Single
    Public formula(900) As String
    Public name_product(20, 20) As String
    Public name_tank(4, 10) As String
    Public f_name(12, 6) As String
    Public f_rate(12, 6) As String
    Public eq_weight(900), solubility(900) As Single
    Public rate_product(20, 20) As Single
    Public price_product(900) As Single
    Public cost_product(20, 20) As Single
    Public index_product(20, 20) As Single
    Public type_fert(900), type_fertz(900) As Integer
    Public numf(ijk, 500) As Integer
    Public order(300, 300) As Integer
    Public n_fix_c(200) As Integer
    Public incomp(20, 20) As Integer
    Public name_fert(900), name_fertz(900), fertil(900), eqmol(900), name_fert_b(900) As String
    Public sol_check(12) As String
    Public n_incomp(20) As Integer
    Public compo(4, 10) As Integer
    Public tank_number(20, 20) As Integer
    Public text_incomp(20, 10) As String
    Public ca_harv(20), mg_harv(20), s_harv(20), ca_res(20), mg_res(20), s_res(20) As Single
    Public N_fix_code(200) As Integer
    Public dm_h(200), dm_r(200), n_h(200), p_h(200), k_h(200), n_r(200), p_r(200), k_r(200), mg_h(200), ca_h(200), s_h(200), mg_r(200), ca_r(200), s_r(200) As Single
    ''' <summary>
    ''' These are declared As Object, so each element starts as Nothing and holds any assigned
    ''' number boxed.
    ''' </summary>
    Public cmn(900), cfe(900), cb(900), cmo(900), ccu(900), czn(900), cmnz(900), cfez(900), cbz(900), cmoz(900), ccuz(900), cznz(900) As Object

    Private WithEvents PrintDocument1 As New PrintDocument
    ''' <summary>
    ''' The preview shows whatever PrintDocument1's PrintPage handler draws, while mPrintDocument
    ''' below is a separate document not linked to this dialog.
    ''' </summary>
    Private PrintPreviewDialog1 As New PrintPreviewDialog() With {.Document = PrintDocument1}
    Private WithEvents mPrintDocument As New PrintDocument()

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
