' Designer-side part of a form that inherits frm_menus. The constructor builds the controls and
' Dispose releases the component container. The WithEvents fields expose labels, text boxes,
' checkboxes, numeric spinners and group boxes to the rest of the partial class. Private fields
' hold P_nappe, P_sol, the P_roul array and six fixed coefficients for that class's calculations,
' and Imports System.Math lets Math members be called unqualified.
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_calcul_chemisage_circ
    Inherits frm_menus

    ''' <summary>
    ''' InitializeComponent runs first, so the controls it creates exist before any other code of
    ''' the form touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the container throws.
        Try
            ' The container is disposed only on an explicit Dispose call, and only if it was ever
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the partial class bind to these controls'
    ''' events.
    ''' </summary>
    Friend WithEvents lbl_groupe_sol As System.Windows.Forms.Label
    Friend WithEvents lbl_angle2 As System.Windows.Forms.Label
    Friend WithEvents grp_sol As System.Windows.Forms.GroupBox
    Friend WithEvents chk_sol_dejauge As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_k2_sol As System.Windows.Forms.Label
    Friend WithEvents txt_k2_sol As System.Windows.Forms.TextBox
    Friend WithEvents lbl_pv_sol As System.Windows.Forms.Label
    Friend WithEvents lbl_E_sol As System.Windows.Forms.Label
    Friend WithEvents txt_pv_sol As System.Windows.Forms.TextBox
    Friend WithEvents txt_E_sol As System.Windows.Forms.TextBox
    Friend WithEvents grp_dimensions As System.Windows.Forms.GroupBox
    Friend WithEvents nud_diam_conduite_ext As System.Windows.Forms.NumericUpDown
    Friend WithEvents chk_dimensions As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_diam_conduite_int As System.Windows.Forms.Label
    Friend WithEvents lbl_diam_conduite_ext As System.Windows.Forms.Label
    Friend WithEvents lbl_diam_conduite_interieur As System.Windows.Forms.Label
    Friend WithEvents txt_diam_conduite_int As System.Windows.Forms.TextBox
    Friend WithEvents nud_h_intrusion As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_angle As System.Windows.Forms.NumericUpDown
    Friend WithEvents txt_etat As System.Windows.Forms.TextBox
    Friend WithEvents txt_groupe_sol As System.Windows.Forms.TextBox
    Friend WithEvents btn_ouvre_charges_roulantes As System.Windows.Forms.Button
    Friend WithEvents txt_E50 As System.Windows.Forms.TextBox
    Friend WithEvents txt_coef_poisson As System.Windows.Forms.TextBox
    Friend WithEvents txt_res_ct As System.Windows.Forms.TextBox
    Friend WithEvents txt_res_lt As System.Windows.Forms.TextBox
    Friend WithEvents txt_eps_lt As System.Windows.Forms.TextBox
    Friend WithEvents chk_remblai_autoroutier As System.Windows.Forms.CheckBox
    Friend WithEvents chk_visitable As System.Windows.Forms.CheckBox
    Friend WithEvents txt_renfort As System.Windows.Forms.TextBox

#Region " Déclaration des Variables "

    ' Variables en private

    Private resine As String = ""
    Private P_nappe As Double
    Private P_sol As Double
    ''' <summary>
    ''' The VB bound is the upper index, so P_roul has 11 slots, indices 0 through 10.
    ''' </summary>
    Private P_roul(10) As Double

    ''' <summary>
    ''' Nothing in this file reassigns these six coefficients; gammaG and gammaQ both start at 1.35.
    ''' </summary>
    Private gammaG As Double = 1.35
    Private gammaGwe As Double = 1.2
    Private gammaQ As Double = 1.35
    Private gammaM As Double = 1.5
    Private gammaME As Double = 1.67
    Private gammaMeps As Double = 1.2

#End Region

End Class
