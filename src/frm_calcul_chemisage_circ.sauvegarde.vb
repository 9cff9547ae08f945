' Saves the form's inputs to an already open text writer, one value per line: text boxes as typed,
' check boxes and option buttons as True or False, and numeric spinners as their decimal values.
' No labels or separators are written, so a line's position is its only key, and any reader must
' take the lines back in exactly this order. Values for the current calculation also come from the
' roulantes and libre arrays at index_calcul.
Option Explicit On
Imports System.AppDomain
Imports System.Math

Partial Public Class frm_calcul_chemisage_circ
    Inherits frm_menus

    ''' <summary>
    ''' fileresu is late bound, so any object with a WriteLine method will do. Opening and closing
    ''' it is left to the caller.
    ''' </summary>
    Protected Friend Sub transfere_calcul_vers_fichier(ByVal fileresu As Object)

        'ecriture sur fichier sortie
        fileresu.WriteLine(txt_societe.Text)
        fileresu.WriteLine(txt_ref_etude.Text)
        fileresu.WriteLine(txt_nom_etude.Text)
        fileresu.WriteLine(txt_date_etude.Text)
        fileresu.WriteLine(chk_visitable.Checked)
        fileresu.WriteLine(txt_nom_produit.Text)
        fileresu.WriteLine(resine)
        fileresu.WriteLine(txt_renfort.Text)

        fileresu.WriteLine(txt_coef_poisson.Text)
        fileresu.WriteLine(txt_E0k.Text)
        fileresu.WriteLine(txt_E50.Text)

        fileresu.WriteLine(txt_res_ct.Text)
        fileresu.WriteLine(txt_res_lt.Text)

        fileresu.WriteLine(txt_eps_lt.Text)

        ' Each option button is stored on its own line rather than as one chosen index, so adding
        ' or removing an option shifts every later line.
        fileresu.WriteLine(rb_etat1.Checked)
        fileresu.WriteLine(rb_etat2.Checked)
        fileresu.WriteLine(rb_etat3.Checked)

        fileresu.WriteLine(chk_dimensions.Checked)

        fileresu.WriteLine(nud_diam_conduite_int.Value)
        fileresu.WriteLine(nud_diam_conduite_ext.Value)
        fileresu.WriteLine(nud_ovalisation.Value)

        fileresu.WriteLine(chk_autres_imperfections.Checked)
        fileresu.WriteLine(nud_angle.Value)
        fileresu.WriteLine(nud_h_intrusion.Value)
        fileresu.WriteLine(nud_epaisseur_produit.Value)

        fileresu.WriteLine(txt_charges_permanentes.Text)

        'pour toutes les occurences du tableau trafic
        For select_type_circulation = 0 To roulantes(index_calcul).trafic.GetUpperBound(0)
            fileresu.WriteLine(roulantes(index_calcul).trafic(select_type_circulation))
        Next

        fileresu.WriteLine(roulantes(index_calcul).nb_voies_ferroviaires)
        fileresu.WriteLine(roulantes(index_calcul).autres_charges)

        fileresu.WriteLine(chk_sol_dejauge.Checked)
        fileresu.WriteLine(txt_pv_sol.Text)
        fileresu.WriteLine(txt_E_sol.Text)
        fileresu.WriteLine(txt_k2_sol.Text)

        fileresu.WriteLine(chk_nappe.Checked)
        fileresu.WriteLine(chk_niveau_tn.Checked)

        fileresu.WriteLine(nud_hauteur_couverture.Value)
        fileresu.WriteLine(chk_remblai_autoroutier.Checked)

        fileresu.WriteLine(nud_hauteur_nappe.Value)

        fileresu.WriteLine(rb_g1.Checked)
        fileresu.WriteLine(rb_g2.Checked)
        fileresu.WriteLine(rb_g3.Checked)
        fileresu.WriteLine(rb_g4.Checked)
        fileresu.WriteLine(rb_g5.Checked)

        fileresu.WriteLine(libre(index_calcul).terzaghi)
        fileresu.WriteLine(libre(index_calcul).gap_defaut)
        fileresu.WriteLine(libre(index_calcul).gap)
        fileresu.WriteLine(libre(index_calcul).lambda_defaut)
        fileresu.WriteLine(libre(index_calcul).lambda)
        fileresu.WriteLine(libre(index_calcul).mu_defaut)
        fileresu.WriteLine(libre(index_calcul).mu)
    End Sub

End Class
