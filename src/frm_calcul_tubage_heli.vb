<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_calcul_tubage_heli
    Inherits frm_menus

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents picturebox_cana_sans_coulis As System.Windows.Forms.PictureBox
    Friend WithEvents picturebox_cana_avec_coulis As System.Windows.Forms.PictureBox
    Friend WithEvents chk_remblai_autoroutier As System.Windows.Forms.CheckBox
    Friend WithEvents chk_visitable As System.Windows.Forms.CheckBox

    'Variables globales de la forme
    Private materiau As String = ""

    ''' <summary>
    ''' Both start at 0, so a read before anything assigns them yields zero rather than an error.
    ''' </summary>
    Private P_nappe As Double
    Private P_sol As Double
    ''' <summary>
    ''' The declaration gives an upper bound of 10, so the array has 11 slots, indices 0 to 10, all
    ''' starting at 0.
    ''' </summary>
    Private P_roul(10) As Double

    ''' <summary>
    ''' These are the partial safety factors the form applies. As instance field initializers, they
    ''' run before the constructor body and so before InitializeComponent. Each new form starts
    ''' again from these values, and a change made on one instance does not carry over to another.
    ''' </summary>
    Private gammaG As Double = 1.35
    Private gammaGwe As Double = 1.2
    Private gammaQ As Double = 1.35
    Private gammaQinj As Double = 1.5
    Private gammaM As Double = 1.2
    Private gammaME As Double = 1.67

    ''' <summary>
    ''' No code that reads controls should go above InitializeComponent. Until it runs, the
    ''' WithEvents fields hold Nothing.
    ''' </summary>
    Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

    End Sub

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base class releases its own resources even if disposing the
        ' components throws.
        Try
            ' disposing is False on the finalizer path, where other managed objects must not be
            ' touched. components may never have been assigned, hence the Nothing check.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
