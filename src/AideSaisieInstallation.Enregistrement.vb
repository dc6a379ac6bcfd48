' Lets the user pick installation variants with radio buttons and type numeric characteristics
' into text boxes, then saves everything as a text file of "Name=value" lines under "!" section
' headers. Each radio-button handler stores the chosen variant code in a field and enables or
' disables the group boxes that apply to that choice. The save handler rewrites the text boxes to
' the current culture's decimal separator, converts them into the fields, asks for a file name,
' writes every field, and closes the form. The load handler sets the save folder and the starting
' enabled state of the group boxes.
Imports System.IO
Imports System.Globalization
Partial Public Class AideSaisieInstallation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in a fixed order: normalise the text, convert it into the fields, then write the file.
    ''' A text box that still isn't a number after normalising makes CType throw before the save
    ''' dialog appears, so nothing is written and the form stays open.
    ''' </summary>
    Private Sub FermeEnregistre_Click(sender As Object, e As EventArgs) Handles FermeEnregistre.Click
        ' Prise en compte des virgule à la place des points
        Dim SeparateurDeci As String = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        ' Avec séparateur = Point
        TextBoxNbCapteur.Text = TextBoxNbCapteur.Text.Replace(".", SeparateurDeci)
        TextBoxAzimuth.Text = TextBoxAzimuth.Text.Replace(".", SeparateurDeci)
        TextBoxInclinaison.Text = TextBoxInclinaison.Text.Replace(".", SeparateurDeci)
        TextBoxScapt_Uni.Text = TextBoxScapt_Uni.Text.Replace(".", SeparateurDeci)
        TextBoxCoef_eta0.Text = TextBoxCoef_eta0.Text.Replace(".", SeparateurDeci)
        TextBoxCoef_a1.Text = TextBoxCoef_a1.Text.Replace(".", SeparateurDeci)
        TextBoxCoef_a2.Text = TextBoxCoef_a2.Text.Replace(".", SeparateurDeci)
        TextBoxNbBallon.Text = TextBoxNbBallon.Text.Replace(".", SeparateurDeci)
        TextBoxStock_VolUni.Text = TextBoxStock_VolUni.Text.Replace(".", SeparateurDeci)
        TextBoxStock_EpIsol.Text = TextBoxStock_EpIsol.Text.Replace(".", SeparateurDeci)
        TextBoxStock_Tenv.Text = TextBoxStock_Tenv.Text.Replace(".", SeparateurDeci)
        TextBoxKEchSpe.Text = TextBoxKEchSpe.Text.Replace(".", SeparateurDeci)
        TextBoxPrimaireLong.Text = TextBoxPrimaireLong.Text.Replace(".", SeparateurDeci)
        TextBoxPrimaire_KL.Text = TextBoxPrimaire_KL.Text.Replace(".", SeparateurDeci)
        TextBoxET_KEchImmSpe.Text = TextBoxET_KEchImmSpe.Text.Replace(".", SeparateurDeci)
        TextBoxET_KEchExtSpe.Text = TextBoxET_KEchExtSpe.Text.Replace(".", SeparateurDeci)
        TextBoxDefETCircuit_Long.Text = TextBoxDefETCircuit_Long.Text.Replace(".", SeparateurDeci)
        TextBoxDefETCircuit_KL.Text = TextBoxDefETCircuit_KL.Text.Replace(".", SeparateurDeci)
        TextBoxBouclage_Debit.Text = TextBoxBouclage_Debit.Text.Replace(".", SeparateurDeci)
        TextBoxBouclage_DT.Text = TextBoxBouclage_DT.Text.Replace(".", SeparateurDeci)
        TextBoxBouclage_Long.Text = TextBoxBouclage_Long.Text.Replace(".", SeparateurDeci)
        TextBoxBouclage_KL.Text = TextBoxBouclage_KL.Text.Replace(".", SeparateurDeci)
        TextBoxPiscine_Surface.Text = TextBoxPiscine_Surface.Text.Replace(".", SeparateurDeci)
        TextBoxPiscine_Profondeur.Text = TextBoxPiscine_Profondeur.Text.Replace(".", SeparateurDeci)
        TextBoxPiscine_Couverture.Text = TextBoxPiscine_Couverture.Text.Replace(".", SeparateurDeci)
        TextBoxPiscine_ResistCouv.Text = TextBoxPiscine_ResistCouv.Text.Replace(".", SeparateurDeci)
        TextBoxPiscine_TempInt.Text = TextBoxPiscine_TempInt.Text.Replace(".", SeparateurDeci)
        TextBoxPiscineRenouv.Text = TextBoxPiscineRenouv.Text.Replace(".", SeparateurDeci)
        TextBoxPiscine_PuissEchSpe.Text = TextBoxPiscine_PuissEchSpe.Text.Replace(".", SeparateurDeci)
        ' Avec séparateur = Virgule
        TextBoxNbCapteur.Text = TextBoxNbCapteur.Text.Replace(",", SeparateurDeci)
        TextBoxAzimuth.Text = TextBoxAzimuth.Text.Replace(",", SeparateurDeci)
        TextBoxInclinaison.Text = TextBoxInclinaison.Text.Replace(",", SeparateurDeci)
        TextBoxScapt_Uni.Text = TextBoxScapt_Uni.Text.Replace(",", SeparateurDeci)
        TextBoxCoef_eta0.Text = TextBoxCoef_eta0.Text.Replace(",", SeparateurDeci)
        TextBoxCoef_a1.Text = TextBoxCoef_a1.Text.Replace(",", SeparateurDeci)
        TextBoxCoef_a2.Text = TextBoxCoef_a2.Text.Replace(",", SeparateurDeci)
        TextBoxNbBallon.Text = TextBoxNbBallon.Text.Replace(",", SeparateurDeci)
        TextBoxStock_VolUni.Text = TextBoxStock_VolUni.Text.Replace(",", SeparateurDeci)
        TextBoxStock_EpIsol.Text = TextBoxStock_EpIsol.Text.Replace(",", SeparateurDeci)
        TextBoxStock_Tenv.Text = TextBoxStock_Tenv.Text.Replace(",", SeparateurDeci)
        TextBoxKEchSpe.Text = TextBoxKEchSpe.Text.Replace(",", SeparateurDeci)
        TextBoxPrimaireLong.Text = TextBoxPrimaireLong.Text.Replace(",", SeparateurDeci)
        TextBoxPrimaire_KL.Text = TextBoxPrimaire_KL.Text.Replace(",", SeparateurDeci)
        TextBoxET_KEchImmSpe.Text = TextBoxET_KEchImmSpe.Text.Replace(",", SeparateurDeci)
        TextBoxET_KEchExtSpe.Text = TextBoxET_KEchExtSpe.Text.Replace(",", SeparateurDeci)
        TextBoxDefETCircuit_Long.Text = TextBoxDefETCircuit_Long.Text.Replace(",", SeparateurDeci)
        TextBoxDefETCircuit_KL.Text = TextBoxDefETCircuit_KL.Text.Replace(",", SeparateurDeci)
        TextBoxBouclage_Debit.Text = TextBoxBouclage_Debit.Text.Replace(",", SeparateurDeci)
        TextBoxBouclage_DT.Text = TextBoxBouclage_DT.Text.Replace(",", SeparateurDeci)
        TextBoxBouclage_Long.Text = TextBoxBouclage_Long.Text.Replace(",", SeparateurDeci)
        TextBoxBouclage_KL.Text = TextBoxBouclage_KL.Text.Replace(",", SeparateurDeci)
        TextBoxPiscine_Surface.Text = TextBoxPiscine_Surface.Text.Replace(",", SeparateurDeci)
        TextBoxPiscine_Profondeur.Text = TextBoxPiscine_Profondeur.Text.Replace(",", SeparateurDeci)
        TextBoxPiscine_Couverture.Text = TextBoxPiscine_Couverture.Text.Replace(",", SeparateurDeci)
        TextBoxPiscine_ResistCouv.Text = TextBoxPiscine_ResistCouv.Text.Replace(",", SeparateurDeci)
        TextBoxPiscine_TempInt.Text = TextBoxPiscine_TempInt.Text.Replace(",", SeparateurDeci)
        TextBoxPiscineRenouv.Text = TextBoxPiscineRenouv.Text.Replace(",", SeparateurDeci)
        TextBoxPiscine_PuissEchSpe.Text = TextBoxPiscine_PuissEchSpe.Text.Replace(",", SeparateurDeci)
        ' CType on a String converts using the current culture. This is why the separator rewrite
        ' above has to come first.
        NbCapteurs = CType(TextBoxNbCapteur.Text, Single)
        Azimuth = CType(TextBoxAzimuth.Text, Single)
        Inclinaison = CType(TextBoxInclinaison.Text, Single)
        Scapt_Uni = CType(TextBoxScapt_Uni.Text, Single)
        Coef_eta0 = CType(TextBoxCoef_eta0.Text, Single)
        Coef_a1 = CType(TextBoxCoef_a1.Text, Single)
        Coef_a2 = CType(TextBoxCoef_a2.Text, Single)
        ' NbBallon and Piscine_PuissEchSpe are converted to Integer. A fractional entry is rounded
        ' rather than rejected, for example "3,6" becomes 4.
        NbBallon = CType(TextBoxNbBallon.Text, Integer)
        Stock_VolUni = CType(TextBoxStock_VolUni.Text, Single)
        Stock_EpIsol = CType(TextBoxStock_EpIsol.Text, Single)
        Stock_Tenv = CType(TextBoxStock_Tenv.Text, Single)
        KEchSpe = CType(TextBoxKEchSpe.Text, Single)
        ' These three values are fixed on every save, whatever the form shows. They are written to
        ' the file below like the entered values.
        EchExt_PuisSpe = 700
        EchExt_TPrimOut = 25
        EchExt_TSecIn = 20
        Primaire_Long = CType(TextBoxPrimaireLong.Text, Single)
        Primaire_KL = CType(TextBoxPrimaire_KL.Text, Single)
        ET_KEchImmSpe = CType(TextBoxET_KEchImmSpe.Text, Single)
        ET_KEchExtSpe = CType(TextBoxET_KEchExtSpe.Text, Single)
        DefETCircuit_Long = CType(TextBoxDefETCircuit_Long.Text, Single)
        DefETCircuit_KL = CType(TextBoxDefETCircuit_KL.Text, Single)
        Bouclage_Debit = CType(TextBoxBouclage_Debit.Text, Single)
        Bouclage_DT = CType(TextBoxBouclage_DT.Text, Single)
        Bouclage_Long = CType(TextBoxBouclage_Long.Text, Single)
        Bouclage_KL = CType(TextBoxBouclage_KL.Text, Single)
        Piscine_Surface = CType(TextBoxPiscine_Surface.Text, Single)
        Piscine_Profondeur = CType(TextBoxPiscine_Profondeur.Text, Single)
        Piscine_Couverture = CType(TextBoxPiscine_Couverture.Text, Single)
        Piscine_ResistCouv = CType(TextBoxPiscine_ResistCouv.Text, Single)
        Piscine_TempInt = CType(TextBoxPiscine_TempInt.Text, Single)
        Piscine_Renouv = CType(TextBoxPiscineRenouv.Text, Single)
        Piscine_PuissEchSpe = CType(TextBoxPiscine_PuissEchSpe.Text, Integer)

        ' The fields above are assigned before this check. If the dialog is cancelled they keep
        ' the new values, no file is written and the form stays open.
        If SaveFileDialog_Enregistrer.ShowDialog() = DialogResult.OK Then
            ' Keeps the chosen path in FileNameInstallation, even though the file is written only
            ' on the next line.
            FileNameInstallation = SaveFileDialog_Enregistrer.FileName
            ' The StreamWriter creates the file or overwrites an existing one. The Using block
            ' closes it even if a WriteLine throws.
            Using writer As New StreamWriter(FileNameInstallation)
                ' Lines starting with "!" are section headers. Keys follow in a fixed order, one
                ' per line, with every key written whatever variants are selected.
                writer.WriteLine("!Definition generale de l installation")
                writer.WriteLine("VarianteStockage=" & VarianteStockage)
                writer.WriteLine("VarianteEchangeurPrimaire=" & VarianteEchangeurPrimaire)
                writer.WriteLine("VarianteStockageET=" & VarianteStockageET)
                writer.WriteLine("VarianteBouclage=" & VarianteBouclage)
                writer.WriteLine("VariantePiscine=" & VariantePiscine)
                writer.WriteLine("!Variables generales du champ de capteurs")
                writer.WriteLine("Def_Capteur=" & Def_Capteur)
                ' Concatenating a Single with & formats it with the current culture. With a ","
                ' culture, 12.5 is written as "12,5", so the file's separator depends on the
                ' machine that saved it.
                writer.WriteLine("NbCapteurs=" & NbCapteurs)
                writer.WriteLine("Azimuth=" & Azimuth)
                writer.WriteLine("Inclinaison=" & Inclinaison)
                ' The header names the condition under which this block applies. The values are
                ' written even when that condition isn't met, for example when Def_Capteur is 0
                ' and the manual-entry boxes are disabled.
                writer.WriteLine("!Variables caracteristiques en saisie manuelle (Def_Capteur=1)")
                writer.WriteLine("Scapt_Uni=" & Scapt_Uni)
                writer.WriteLine("Coef_eta0=" & Coef_eta0)
                writer.WriteLine("Coef_a1=" & Coef_a1)
                writer.WriteLine("Coef_a2=" & Coef_a2)
                writer.WriteLine("!Variables caracteristiques du (des) ballons de stockage")
                writer.WriteLine("NbBallon=" & NbBallon)
                writer.WriteLine("Stock_VolUni=" & Stock_VolUni)
                writer.WriteLine("Stock_EpIsol=" & Stock_EpIsol)
                ' Stock_NatureIsol and Stock_Situation take no text-box input in this handler.
                ' They are written with whatever value the fields hold at click time, as are the
                ' other Def*, Situation, Exposition and Echangeur keys.
                writer.WriteLine("Stock_NatureIsol=" & Stock_NatureIsol)
                writer.WriteLine("Stock_Situation=" & Stock_Situation)
                writer.WriteLine("Stock_Tenv=" & Stock_Tenv)
                writer.WriteLine("!Variables caracteristiques de l'echangeur primaire")
                writer.WriteLine("DefEch=" & DefEch)
                writer.WriteLine("KEchSpe=" & KEchSpe)
                writer.WriteLine("EchExt_PuisSpe=" & EchExt_PuisSpe)
                writer.WriteLine("EchExt_TPrimOut=" & EchExt_TPrimOut)
                writer.WriteLine("EchExt_TSecIn=" & EchExt_TSecIn)
                writer.WriteLine("!Variables caracteristiques du circuit primaire")
                writer.WriteLine("DefPrimaire=" & DefPrimaire)
                writer.WriteLine("Primaire_Long=" & Primaire_Long)
                writer.WriteLine("Primaire_KL=" & Primaire_KL)
                ' The immersed and external exchanger keys are both written. Which set applies is
                ' chosen by VarianteStockageET, as the two following headers state.
                writer.WriteLine("!Variables caracteristiques du circuit de decharge ECS Instantane (Si VarianteStockage=1)")
                writer.WriteLine("!Echangeur immerge(si VarianteStockageET=0)")
                writer.WriteLine("DefET_EchImm=" & DefET_EchImm)
                writer.WriteLine("ET_KEchImmSpe=" & ET_KEchImmSpe)
                writer.WriteLine("!Echangeur externe(si VarianteStockageET=1)")
                writer.WriteLine("DefET_EchExt=" & DefET_EchExt)
                writer.WriteLine("ET_KEchExtSpe=" & ET_KEchExtSpe)
                writer.WriteLine("DefET_Circuit=" & DefET_Circuit)
                writer.WriteLine("DefETCircuit_Long=" & DefETCircuit_Long)
                writer.WriteLine("DefETCircuit_KL=" & DefETCircuit_KL)
                writer.WriteLine("!Variables caracteristiques du bouclage sanitaire (Si VarianteBouclage <>0)")
                writer.WriteLine("Def_Bouclage=" & Def_Bouclage)
                writer.WriteLine("Bouclage_Debit=" & Bouclage_Debit)
                writer.WriteLine("Bouclage_DT=" & Bouclage_DT)
                writer.WriteLine("Bouclage_Long=" & Bouclage_Long)
                writer.WriteLine("Bouclage_KL=" & Bouclage_KL)
                ' The pool block closes the file. Its keys are written for every VariantePiscine,
                ' not only 2 and 3.
                writer.WriteLine("!Caracteristiques des bassins (VariantePiscine=2 ou VariantePiscine=3)")
                writer.WriteLine("Def_Piscine=" & Def_Piscine)
                writer.WriteLine("Piscine_Surface=" & Piscine_Surface)
                writer.WriteLine("Piscine_Profondeur=" & Piscine_Profondeur)
                writer.WriteLine("Piscine_Couverture=" & Piscine_Couverture)
                writer.WriteLine("Piscine_ResistCouv=" & Piscine_ResistCouv)
                writer.WriteLine("Piscine_Situation=" & Piscine_Situation)
                writer.WriteLine("Piscine_Exposition=" & Piscine_Exposition)
                writer.WriteLine("Piscine_TempInt=" & Piscine_TempInt)
                writer.WriteLine("Piscine_Renouv=" & Piscine_Renouv)
                writer.WriteLine("Piscine_Echangeur=" & Piscine_Echangeur)
                writer.WriteLine("Piscine_PuissEchSpe=" & Piscine_PuissEchSpe)
            End Using
            ' Runs only after the Using block has flushed and closed the file. The helper closes
            ' itself, and its button opens a fresh one.
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Sets the starting enabled state before any radio handler runs.
    ''' </summary>
    Private Sub AideSaisieInstallation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The folder is built from the process's current working directory, which is not
        ' necessarily the executable's folder.
        SaveFileDialog_Enregistrer.InitialDirectory = Directory.GetCurrentDirectory() & "\Installations"
        ' These states match what the handlers set for VariantePiscine 0 and VarianteStockage 0.
        GroupBoxDefinitionPiscine.Enabled = False
        GroupBoxDefinitionECS.Enabled = True
        GroupBoxVarianteStockageET.Enabled = False
        GroupBoxBallonStockage.Enabled = True
    End Sub

    ''' <summary>
    ''' One handler serves four buttons. Switching buttons fires CheckedChanged twice, once for the
    ''' button being cleared and once for the new one. Each call tests every button and applies
    ''' whichever is checked, so both calls give the same result. GroupBoxEchangeurPiscine is
    ''' changed only by variants 2 and 3, so variants 0 and 1 leave it in its last state.
    ''' </summary>
    Private Sub RadioButtonVariantePiscine0_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonVariantePiscine0.CheckedChanged, RadioButtonVariantePiscine1.CheckedChanged, RadioButtonVariantePiscine2.CheckedChanged, RadioButtonVariantePiscine3.CheckedChanged
        If RadioButtonVariantePiscine0.Checked = True Then
            VariantePiscine = 0
            GroupBoxDefinitionPiscine.Enabled = False
            GroupBoxDefinitionECS.Enabled = True
            GroupBoxBallonStockage.Enabled = True
            GroupBoxVarianteBouclage.Enabled = True
        End If
        If RadioButtonVariantePiscine1.Checked = True Then
            VariantePiscine = 1
            GroupBoxDefinitionPiscine.Enabled = False
            GroupBoxDefinitionECS.Enabled = True
            GroupBoxBallonStockage.Enabled = True
            GroupBoxVarianteBouclage.Enabled = True
        End If
        ' Variant 2 opens the pool definition but keeps its exchanger group disabled. The
        ' hot-water groups stay available.
        If RadioButtonVariantePiscine2.Checked = True Then
            VariantePiscine = 2
            GroupBoxDefinitionPiscine.Enabled = True
            GroupBoxEchangeurPiscine.Enabled = False
            GroupBoxDefinitionECS.Enabled = True
            GroupBoxBallonStockage.Enabled = True
            GroupBoxVarianteBouclage.Enabled = True
        End If
        ' Variant 3 is the only case that enables the pool exchanger, and the only one that
        ' disables the hot-water definition, storage tank and loop variant groups.
        If RadioButtonVariantePiscine3.Checked = True Then
            VariantePiscine = 3
            GroupBoxDefinitionPiscine.Enabled = True
            GroupBoxEchangeurPiscine.Enabled = True
            GroupBoxDefinitionECS.Enabled = False
            GroupBoxBallonStockage.Enabled = False
            GroupBoxVarianteBouclage.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' GroupBoxVarianteStockageET can be used only when VarianteStockage is 1, matching the file
    ''' header that ties instantaneous hot-water discharge to that value.
    ''' </summary>
    Private Sub RadioButtonVarianteStockage0_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonVarianteStockage0.CheckedChanged, RadioButtonVarianteStockage1.CheckedChanged
        If RadioButtonVarianteStockage0.Checked = True Then
            VarianteStockage = 0
            GroupBoxVarianteStockageET.Enabled = False
        End If
        If RadioButtonVarianteStockage1.Checked = True Then
            VarianteStockage = 1
            GroupBoxVarianteStockageET.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Only records the choice. No group box depends on it.
    ''' </summary>
    Private Sub RadioButtonVarianteEchangeurPrimaire0_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonVarianteEchangeurPrimaire0.CheckedChanged, RadioButtonVarianteEchangeurPrimaire1.CheckedChanged
        If RadioButtonVarianteEchangeurPrimaire0.Checked = True Then VarianteEchangeurPrimaire = 0
        If RadioButtonVarianteEchangeurPrimaire1.Checked = True Then VarianteEchangeurPrimaire = 1
    End Sub

    ''' <summary>
    ''' Exactly one of the immersed and external exchanger groups is enabled, following
    ''' VarianteStockageET 0 or 1.
    ''' </summary>
    Private Sub RadioButtonVarianteStockageET0_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonVarianteStockageET0.CheckedChanged, RadioButtonVarianteStockageET1.CheckedChanged
        If RadioButtonVarianteStockageET0.Checked = True Then
            VarianteStockageET = 0
            GroupBoxECSImmerge.Enabled = True
            GroupBoxECSExterne.Enabled = False
        End If
        If RadioButtonVarianteStockageET1.Checked = True Then
            VarianteStockageET = 1
            GroupBoxECSImmerge.Enabled = False
            GroupBoxECSExterne.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Values 1, 2 and 3 enable the same group and differ only in the code stored in
    ''' VarianteBouclage. Value 0 disables the loop definition.
    ''' </summary>
    Private Sub RadioButtonVarianteBouclage0_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonVarianteBouclage0.CheckedChanged, RadioButtonVarianteBouclage1.CheckedChanged, RadioButtonVarianteBouclage2.CheckedChanged, RadioButtonVarianteBouclage3.CheckedChanged
        If RadioButtonVarianteBouclage0.Checked = True Then
            VarianteBouclage = 0
            GroupBoxDefinitionBouclage.Enabled = False
        End If
        If RadioButtonVarianteBouclage1.Checked = True Then
            VarianteBouclage = 1
            GroupBoxDefinitionBouclage.Enabled = True
        End If
        If RadioButtonVarianteBouclage2.Checked = True Then
            VarianteBouclage = 2
            GroupBoxDefinitionBouclage.Enabled = True
        End If
        If RadioButtonVarianteBouclage3.Checked = True Then
            VarianteBouclage = 3
            GroupBoxDefinitionBouclage.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Def_Capteur 1 enables manual entry of the collector characteristics. This matches the file
    ''' header tying those keys to Def_Capteur=1.
    ''' </summary>
    Private Sub RadioButtonDef_Capteur0_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonDef_Capteur0.CheckedChanged, RadioButtonDef_Capteur1.CheckedChanged
        If RadioButtonDef_Capteur0.Checked = True Then
            Def_Capteur = 0
            GroupBoxDefCapteurSaisieManuelle.Enabled = False
        End If
        If RadioButtonDef_Capteur1.Checked = True Then
            Def_Capteur = 1
            GroupBoxDefCapteurSaisieManuelle.Enabled = True
        End If
    End Sub

End Class
