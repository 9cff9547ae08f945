<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_calcul_tubage_circ
    Inherits frm_menus

    ''' <summary>
    ''' InitializeComponent must run before any control is used. Until then every WithEvents field
    ''' below is Nothing, and their Handles clauses are not attached.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is always disposed, even if disposing the
        ' components throws.
        Try
            ' When disposing is False the call comes from the finaliser, so managed components
            ' must not be touched. The container stays Nothing when the designer added no
            ' component that needs it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txt_type_paroi As System.Windows.Forms.TextBox
    Friend WithEvents txt_distance_axe_extrados As System.Windows.Forms.TextBox
    Friend WithEvents txt_inertie_tab As System.Windows.Forms.TextBox
    Friend WithEvents txt_aire_tab As System.Windows.Forms.TextBox
    Friend WithEvents txt_taux_fluage As System.Windows.Forms.TextBox
    Friend WithEvents txt_epaisseur_produit As System.Windows.Forms.TextBox
    Friend WithEvents txt_ov_lt As System.Windows.Forms.TextBox
    Friend WithEvents txt_ov_ct As System.Windows.Forms.TextBox
    Friend WithEvents txt_materiau As System.Windows.Forms.TextBox
    Friend WithEvents chk_remblai_autoroutier As System.Windows.Forms.CheckBox
    Friend WithEvents chk_visitable As System.Windows.Forms.CheckBox
    Friend WithEvents txt_diam_centre_flexion As System.Windows.Forms.TextBox

    ''' <summary>
    ''' This value stays at zero when there is no water table, so it can be added to the other
    ''' pressures whatever the case.
    ''' </summary>
    Dim P_nappe As Double 'Pression lié à la présence d'une nappe(en kPa) PNappe = 0 kPa s'il n'y a pas de nappe
    Dim P_sol As Double 'Pression du sol
    ''' <summary>
    ''' In Visual Basic the bound is the highest index, so this array holds 11 entries, indices 0 to
    ''' 10, all starting at zero.
    ''' </summary>
    Dim P_roul(10) As Double 'Tableau contenant les charges roulantes  P_roul(i) correspond à la charge de l'essieu n° i
    ''' <summary>
    ''' These partial safety factors are ordinary fields, not constants. Each new form starts from
    ''' these values, and any change made later lasts for the life of that form instance.
    ''' </summary>
    Dim gammaG As Double = 1.35
    Dim gammaGwe As Double = 1.2
    Dim gammaQ As Double = 1.35
    Dim gammaQinj As Double = 1.5
    ''' <summary>
    ''' The three material factors are kept apart from the load factors above, so changing one group
    ''' leaves the other unchanged.
    ''' </summary>
    Dim gammaM As Double = 1.2
    Dim gammaME As Double = 1.67
    Dim gammaMeps As Double = 1.2

End Class
