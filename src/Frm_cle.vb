Imports System.IO

''' <summary>
''' Verification_cle fills the device list and reads cle.txt. It shows this form modally only when
''' the stored activation fails, and ends the application unless a key is accepted.
''' </summary>
Public Class Frm_cle

#Region "variables"
    ''' <summary>
    ''' These 36 characters are the key alphabet. The stored address and key may use only these, and
    ''' the modulo 36 in Cle_ordi indexes into them.
    ''' </summary>
    Public ReadOnly rang As String = "PAZS7TJMLCY1NDOV3HB02W54FR9GKE6QUX8I"
    ''' <summary>
    ''' Set only by a valid cle.txt or an accepted key. Verification_cle reads it after ShowDialog
    ''' returns to decide whether to exit.
    ''' </summary>
    Dim cle_valide As Boolean = False
#End Region

#Region "contenu de cle au chargement"

    'le principe de la clef est le suivant
    'pour le client :
    '1) le logiciel lit les adresses physiques (MAC) des périphériques réseau de votre machine
    '2) on vous demande dans le logiciel de choisir un périphérique
    '3) on vous donne ensuite une clé de 15 caractères :
    '   3 chiffres (numéro de licence) / 12 caractères (clef d'activation calculée par Cle_ordi)
    'fichier cle :
    ' ligne 1 : contient le nom du périphérique choisi, par exemple "Broadcom 440x 10/100 Network Extreme"
    ' ligne 2 : contient le code ordi choisi, par exemple "4AD498C030C8"
    ' ligne 3 : contient le numéro de licence, par exemple "294"
    ' ligne 4 : contient la clé d'activation (12 caractères)

    Sub Verification_cle()
        'procédure à mettre de préférence sous Load de la première forme VB
        'cette procédure vérifie si la clef a été importée dans le fichier cle.txt
        Dim clef_impor As Boolean = False

        'extraction du code ordi à partir de Liste_code_ordi
        Liste_code_ordi()

        'declaration des variables pour chaine extraite de cle.txt
        Dim code_ordi_extrait As String
        Dim licence_3R2014_extrait As String
        Dim num_lic_extrait As String
        Dim clef_activation_extrait As String

        'importer le fichier cle.txt
        Dim sr As New StreamReader("cle.txt")
        'to test if file is empty
        If sr.Peek = -1 Then
            sr.Close()

            'fichier vide : le logiciel n'a pas encore été activé
            'affectation du texte du label
            lbl_message_1.Text = vbCrLf & vbCrLf & "Félicitation ! Vous venez d'acquérir le logiciel 3R 2014 2.0" & vbNewLine &
            vbCrLf & vbCrLf & "L'activation du logiciel repose sur la lecture de l'adresse MAC" & vbNewLine &
            "d’un périphérique réseau de votre ordinateur" & vbNewLine &
            "Si vous n'avez pas votre clé d'activation, veuillez pour l'obtenir" & vbNewLine &
            "envoyer le nom du périphérique choisi et l'adresse MAC correspondante" & vbNewLine &
            "par mail à licence_3R2014@velmora.example"

            'affichage du formulaire Frm_clef 
            Me.ShowDialog()

            'verif du fichier cle.txt
        Else

            'recupération du contenu des quatre infos dans fichier cle.txt
            code_ordi_extrait = sr.ReadLine
            licence_3R2014_extrait = sr.ReadLine
            num_lic_extrait = sr.ReadLine
            clef_activation_extrait = sr.ReadLine

            'fermer le fichier cle.txt
            sr.Close()

            If code_ordi_extrait Is Nothing Or licence_3R2014_extrait Is Nothing Or
             num_lic_extrait Is Nothing Or clef_activation_extrait Is Nothing Then
                clef_impor = True
            End If

            ' verif contenu des lignes extraites
            ' erreur 1 : si une des lignes est vide
            If Not clef_impor Then
                ' Kept under the Nothing test because Or evaluates every operand, so a missing
                ' line would make Length throw here.
                If code_ordi_extrait.Length = 0 Or licence_3R2014_extrait.Length = 0 Or
                   num_lic_extrait.Length = 0 Or clef_activation_extrait.Length = 0 Then
                    clef_impor = True
                End If

                ' verif contenu de licence_3R2014_extrait
                ' erreur 2 : si longueur licence_3R2014_extrait autre que 12 = message d'erreur sans arret
                If Not licence_3R2014_extrait.Length = 12 Then
                    clef_impor = True
                End If
                ' erreur 3 : si caractère utilisé dans licence_3R2014_extrait autre que ceux du littéral rang = message d'erreur sans arret
                For i = 0 To licence_3R2014_extrait.Length - 1
                    If rang.Contains(licence_3R2014_extrait(i)) = False Then
                        clef_impor = True
                    End If
                Next i

                ' verif contenu de num_lic_extrait
                ' erreur : si longueur num_lic_extrait autre que 3 = message d'erreur sans arret
                ' erreur : si num_lic_extrait n'est pas numérique = message d'erreur sans arret
                If Not num_lic_extrait.Length = 3 Then
                    clef_impor = True
                ElseIf Not IsNumeric(num_lic_extrait) Then
                    clef_impor = True
                End If
                'controle contenu de clef_activation_extrait
                'erreur : si longueur clef_activation_extrait autre que 12
                If Not clef_activation_extrait.Length = 12 Then
                    clef_impor = True
                End If
                ' erreur : si caractère utilisé dans clef_activation autre que ceux du littéral rang = message d'erreur sans arret
                For i = 0 To clef_activation_extrait.Length - 1
                    If rang.Contains(clef_activation_extrait(i)) = False Then
                        clef_impor = True
                    End If
                Next i

            End If

            If clef_impor Then
                'le fichier cle.txt est corrompu
                'affectation du texte du label
                lbl_message_1.Text = vbCrLf & "Le fichier dans lequel sont conservées les informations d'activation" & vbNewLine &
                "semble corrompu. Il faut renouveler l'activation du logiciel" & vbNewLine &
                "L'activation du logiciel repose sur la lecture de l'adresse MAC" & vbNewLine &
                "d’un périphérique réseau de votre ordinateur" & vbNewLine &
                "Si vous n'avez pas votre clé d'activation, veuillez pour l'obtenir" & vbNewLine &
                "envoyer le nom du périphérique choisi et l'adresse MAC correspondante" & vbNewLine &
                "par mail à licence_3R2014@velmora.example" & vbNewLine &
                "en précisant que vous avez un code erreur 1"

                'affichage du formulaire Frm_clef 
                Me.ShowDialog()

            Else
                'si pas d'erreur, on poursuit
                'affectation du code ordi extrait à Txt_cle_mac
                txt_mac.Text = Code_ordi(code_ordi_extrait)

                'controle si le périphérique récupéré pour la création de la clé est toujours actif
                If txt_mac.Text = "Adresse inconnue" Then
                    'le périphérique est inactif pour une raison ou une autre
                    'affectation du code ordi extrait à la liste déroulante
                    cbo_periph.Items.Insert(0, code_ordi_extrait)
                    ' txt_mac stays "Adresse inconnue" here, since the stored name matches no
                    ' adapter, so every key is refused until another device is picked.
                    cbo_periph.SelectedIndex = 0

                    'affectation du texte du label
                    lbl_message_1.Text = "L'activation du logiciel repose sur la lecture de l'adresse MAC" & vbNewLine &
                    "d’un périphérique réseau de votre ordinateur. Le périphérique" & vbNewLine &
                    "indiqué ci-dessous n'est pas reconnu car vous êtes dans une" & vbNewLine &
                    "configuration d'utilisation de votre ordinateur où il n'est pas actif" & vbNewLine &
                    "Vous pouvez soit vous remettre dans la configuration d'origine et le" & vbNewLine &
                    "logiciel fonctionnera à nouveau, soit choisir un autre périphérique et" & vbNewLine &
                    "envoyer le nom du périphérique choisi et l'adresse MAC correspondante" & vbNewLine &
                    "par mail à licence_3R2014@velmora.example" & vbNewLine &
                    "en précisant que vous avez un code erreur 2"

                    'affichage du formulaire Frm_clef 
                    Me.ShowDialog()

                ElseIf clef_activation_extrait <> Cle_ordi(txt_mac.Text, num_lic_extrait) Then
                    'le périphèrique est actif et on vérifie que la clé extraite de cle.txt correspond bien à l'addresse mac extraite de cle.txt

                    'affectation du code ordi extrait à la liste déroulante
                    cbo_periph.Text = code_ordi_extrait
                    'affectation du texte du label
                    lbl_message_1.Text = "L'activation du logiciel repose sur la lecture de l'adresse MAC" & vbNewLine &
                    "d’un périphérique réseau de votre ordinateur" & vbNewLine &
                    "La clé d'activation enregistrée est incorrecte" & vbNewLine &
                    "Il faut renouveler la saisie de la clé d'activation" & vbNewLine &
                    "Si vous n'avez pas votre clé d'activation, veuillez pour l'obtenir" & vbNewLine &
                    "envoyer le nom du périphérique choisi et l'adresse MAC correspondante" & vbNewLine &
                    "par mail à licence_3R2014@velmora.example" & vbNewLine &
                    "en précisant que vous avez un code erreur 3"

                    'affichage du formulaire Frm_clef 
                    Me.ShowDialog()

                Else
                    'l'adresse mac est active et la clé correspond bien, tout est ok
                    cle_valide = True
                End If
            End If
        End If
        'si la clé n'est pas valide, l'application est arretée
        If Not cle_valide Then Application.Exit()
    End Sub

    ''' <summary>
    ''' Reparenting onto the picture box lets the Transparent labels show the image instead of the
    ''' form background. Their Location then counts from the picture box.
    ''' </summary>
    Private Sub Frm_clef_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbl_message_1.Parent = Me.picturebox_accueil
        lbl_message_2.Parent = Me.picturebox_accueil
        lbl_peripherique.Parent = Me.picturebox_accueil
        lbl_adresse.Parent = Me.picturebox_accueil
        lbl_message_2.Text = "Veuillez entrer dans la case ci-dessous votre clé d'activation" & vbNewLine &
        "retournée par l'association Velmora et composée de 15 caractères alphanumériques"
        Me.ActiveControl = Me.txt_cle
    End Sub

    Private Sub Annuler_saisie_clef(sender As Object, e As EventArgs) Handles btn_cle_annuler.Click
        ' cle_valide stays False, so Verification_cle ends the application once the dialog closes.
        Me.Close()
    End Sub

    'procedure de lecture de la clef
    Private Sub Valider_saisie_clef(sender As Object, e As EventArgs) Handles btn_cle_valider.Click
        If Not txt_mac.Text = "Adresse inconnue" Then
            If Not txt_cle.Text Is Nothing Then
                ' Exactly 3 licence digits followed by the 12-character key, so the Substring
                ' calls below stay in range.
                If txt_cle.Text.Length = 15 Then
                    If IsNumeric(txt_cle.Text.Substring(0, 3)) Then

                        Dim num_lic As String
                        Dim licence As String

                        ' Cle_ordi takes an Integer, so this string is converted on the call and
                        ' leading zeros do not change the key.
                        num_lic = txt_cle.Text.Substring(0, 3)
                        licence = txt_cle.Text.Substring(3, 12)

                        'test de la validité de la saisie :
                        If licence = Cle_ordi(txt_mac.Text, num_lic) Then
                            cle_valide = True
                            'création du fichier cle.txt et y inscrire les informations 
                            'ligne 1 : nom du périphérique choisi, par exemple "Broadcom 440x 10/100 Network Extreme"
                            'ligne 2 : code ordi choisi, par exemple "4AD498C030C8"
                            'ligne 3 : numéro de licence, par exemple "294"
                            'ligne 4 : clef d'activation associée (12 caractères)

                            Dim sw As New StreamWriter("cle.txt")
                            ' Write order must match the reads in Verification_cle: name, address,
                            ' licence number, key.
                            sw.WriteLine(cbo_periph.Text)
                            sw.WriteLine(txt_mac.Text)
                            sw.WriteLine(num_lic)
                            sw.WriteLine(licence)

                            sw.Close()
                            Me.Close()
                        End If
                    End If
                End If
            End If
        End If

        'si la clef saisie n'est pas valide
        If Not cle_valide Then
            ' Also shown when the address is unknown or the key has the wrong form, since
            ' cle_valide stays False on every rejected path.
            MessageBox.Show("La clef saisie n'est pas valide. Veuillez entrer une clef valide ou annuler.")
        End If
    End Sub

    ''fonction de calcul de la clé d’activation depuis le code ordi et le numéro de licence
    Private Function Cle_ordi(code_ordi As String, num_licence As Integer) As String
        ' Each licence number starts its run through celula at num_licence*12. The key gets one
        ' character per character of code_ordi, so a 12-character address gives the 12-character
        ' key checked in Verification_cle.
        Dim n As Integer = 12
        Dim T1$, T4$
        Dim T3 As Integer
        Dim X$
        Dim celula As String = "O0XZSEGTUPTSYXWJYXLUEWR660ZINZEJEZMR4D7CV9AEJ41WKKQ078RGK6BYOZBE5QIQHH79LT1UQXFEZOY489HEMP1WFAF0ORC4OFUH0TADSONLQGYNVI4VHW4BK7D9KRL24LIHR23AS9LBF03JWZV8GPT5CXLUPAZS7TJMLCTYZY1NDOVVMJZ3HBB02TW542MFHDOVS0R99OJW17NWG3H30CAK23GZHNEWEV6QGGTUXM7K1FVSP7KBN5HBAZ06IINWIURSUKCP6BL4Z0CS4NG4N2V7E96DJULSVV1JT2DODY4APJMQKA6G4JLGNN24W9SVIFQ8M4YCG2CH380QOEV5PH3BRDWLJEJNP94SCH21G3HYFNALBDGJ2NMYYKZ"
        X = ""
        Dim T2 As String, num_lic_tab As Integer, code_ordi_tab As Integer
        'pour chaque caractère du code ordi
        For i = 0 To code_ordi.Length - 1

            'caractère en cours de lecture
            T1 = code_ordi(i)

            'numéro du caractère de celula : NUMLIC*12 + le caractère en cours de lecture i
            'modulo 383, reste de la division par 383
            num_lic_tab = Mod_jvh(num_licence * n + i, 383)
            ' celula must hold at least 383 characters. For example licence 294 with i = 0 gives
            ' 294*12 = 3528, and 3528 - 9*383 = 81, so celula(81) is used.
            T2 = celula(num_lic_tab)
            'recherche de code_ordi(i) dans rang renvoie la position de code_ordi(i) dans rang
            'idem avec T2
            'le résultat dans rang est multiplié par celui contenu dans code_ordi
            'modulo 36, reste de la division par 36
            'ajouter au résultat la lettre de rang correspondant au produit modulo 36 des résultats ci-dessus
            code_ordi_tab = rang.IndexOf(T1)
            ' IndexOf gives 0 to 35 for a character of rang and -1 otherwise. A -1 makes the
            ' product negative, which Mod_jvh still wraps into 0 to 35.
            T3 = rang.IndexOf(T2)
            T4 = rang(Mod_jvh(code_ordi_tab * T3, 36))
            X = X & T4
        Next i
        Cle_ordi = X
        Return Cle_ordi

    End Function
    'procédure de calcul du modulo
    Private Function Mod_jvh(ByVal a As Integer, ByVal b As Integer) As Integer
        ' Repeated subtraction, not Mod, so a negative a wraps into 0 to b-1 where VB Mod would
        ' keep the sign. For example Mod_jvh(-7, 36) gives 29. b must be positive or the loops
        ' never end.
        While a >= b
            a = a - b
        End While

        While a < 0
            a = a + b
        End While

        Return a
    End Function

#End Region

#Region "clé : contenu des combobox et textboxs"

    Private Sub Maj_periph(sender As Object, e As EventArgs) Handles cbo_periph.SelectedIndexChanged
        txt_mac.Text = Code_ordi(cbo_periph.Text)
    End Sub

    ''' <summary>
    ''' Lists only adapters whose address prints as 12 hex digits, that is 6 bytes, so adapters with
    ''' no address are left out.
    ''' </summary>
    Private Sub Liste_code_ordi()
        'declare une variable de reception objet
        Dim adapters() As System.Net.NetworkInformation.NetworkInterface = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()

        If adapters Is Nothing Then
            'Pas d'adresses mac enregistrées, on ferme l'application
            MessageBox.Show("L'activation du logiciel repose sur la lecture d'une adresse physique, encore appelée adresse MAC (de l'anglais Media Access Control), d’un périphérique réseau de votre ordinateur." & vbCrLf & "Le logiciel ne parvient pas à lire d'adresse MAC sur votre ordinateur et ne peut donc pas être activé." & vbCrLf & "Veuillez contacter l'association Velmora par mail à licence_3R2014@velmora.example en précisant que vous avez un code erreur 0")
            Application.Exit()
        End If

        'pour tous les cas possibles
        For i = 0 To adapters.Count - 1
            If Not adapters(i).GetPhysicalAddress().ToString() Is Nothing Then
                'si adresse lue et longueur = 12
                If adapters(i).GetPhysicalAddress().ToString.Length = 12 Then
                    'stocker le nom du périphérique dans la liste déroulante indexée
                    cbo_periph.Items.Add(adapters(i).Name)
                End If
            End If
        Next

        'affichage de l'adresse physique du périphérique sélectionné dans la textbox
        cbo_periph.SelectedIndex = 0
        txt_mac.Text = Code_ordi(cbo_periph.Text)

    End Sub
#End Region

#Region "fonctions de renvoi au programme principal"
    'fonction qui renvoie l'adresse physique du périphérique choisi
    Private Function Code_ordi(nom_periph_choisi As String) As String
        ' "Adresse inconnue" is a sentinel compared literally in Verification_cle and
        ' Valider_saisie_clef, so the three places must change together.
        Dim code_ordi_retour As String = "Adresse inconnue"
        'declare une variable de reception objet
        Dim adapters() As System.Net.NetworkInformation.NetworkInterface = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
        'pour tous les cas possibles
        For i = 0 To adapters.Count - 1
            'si valeur proposée = valeur sélectionnée dans la liste déroulante
            If adapters(i).Name = nom_periph_choisi Then
                ' Cle_ordi looks each character up in rang, which holds only upper-case letters
                ' and digits.
                code_ordi_retour = adapters(i).GetPhysicalAddress().ToString.ToUpper
                Exit For
            Else
                code_ordi_retour = "Adresse inconnue"
            End If
        Next

        Return code_ordi_retour

    End Function

#End Region

End Class
