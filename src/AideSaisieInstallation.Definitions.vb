' A Windows form that turns the user's choices in groups of radio buttons into integer code fields
' and enables only the inputs that fit each choice. Each handler is wired to every button of one
' group through its Handles clause, so it runs whenever any button in that group changes. It then
' reads the Checked state of each button instead of trusting the sender. The codes follow button
' suffixes: the button ending in 0 writes 0, the one ending in 1 writes 1, and so on. No handler
' clears or checks the text of a box it disables.
Partial Public Class AideSaisieInstallation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both buttons feed this one handler. The button losing its check also raises CheckedChanged,
    ''' so only the test on Checked decides the value. If neither button is checked,
    ''' Stock_NatureIsol keeps its previous value. This group toggles no controls.
    ''' </summary>
    Private Sub RadioButtonStock_NatureIsol0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonStock_NatureIsol0.CheckedChanged, RadioButtonStock_NatureIsol1.CheckedChanged
        If RadioButtonStock_NatureIsol0.Checked Then Stock_NatureIsol = 0
        If RadioButtonStock_NatureIsol1.Checked Then Stock_NatureIsol = 1
    End Sub

    ''' <summary>
    ''' Code 0 enables TextBoxStock_Tenv and code 1 disables it. Whatever was typed in that box
    ''' stays in it while it is disabled.
    ''' </summary>
    Private Sub RadioButtonStock_Situation0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonStock_Situation0.CheckedChanged, RadioButtonStock_Situation1.CheckedChanged
        If RadioButtonStock_Situation0.Checked = True Then
            Stock_Situation = 0
            TextBoxStock_Tenv.Enabled = True
        End If
        If RadioButtonStock_Situation1.Checked = True Then
            Stock_Situation = 1
            TextBoxStock_Tenv.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' DefEch 1 is the only state in which TextBoxKEchSpe can be edited. Picking button 0 disables
    ''' the box again but leaves its text.
    ''' </summary>
    Private Sub RadioButtonDefEch0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonDefEch0.CheckedChanged, RadioButtonDefEch1.CheckedChanged
        If RadioButtonDefEch0.Checked = True Then
            DefEch = 0
            TextBoxKEchSpe.Enabled = False
        End If

        If RadioButtonDefEch1.Checked = True Then
            DefEch = 1
            TextBoxKEchSpe.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Both inputs follow DefPrimaire together. Code 0 disables TextBoxPrimaireLong and
    ''' TextBoxPrimaire_KL, and code 1 enables both, so they are never in different states after
    ''' this runs.
    ''' </summary>
    Private Sub RadioButtonDefPrimaire0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonDefPrimaire0.CheckedChanged, RadioButtonDefPrimaire1.CheckedChanged
        If RadioButtonDefPrimaire0.Checked Then
            DefPrimaire = 0
            TextBoxPrimaireLong.Enabled = False
            TextBoxPrimaire_KL.Enabled = False
        End If
        If RadioButtonDefPrimaire1.Checked Then
            DefPrimaire = 1
            TextBoxPrimaireLong.Enabled = True
            TextBoxPrimaire_KL.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as DefEch: DefET_EchImm 1 enables TextBoxET_KEchImmSpe and 0 disables it.
    ''' </summary>
    Private Sub RadioButtonDefET_EchImm0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonDefET_EchImm0.CheckedChanged, RadioButtonDefET_EchImm1.CheckedChanged
        If RadioButtonDefET_EchImm0.Checked = True Then
            DefET_EchImm = 0
            TextBoxET_KEchImmSpe.Enabled = False
        End If

        If RadioButtonDefET_EchImm1.Checked = True Then
            DefET_EchImm = 1
            TextBoxET_KEchImmSpe.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Five buttons map to codes 0 to 4. Code 0 enables the flow and DT boxes, and code 1 enables
    ''' the length and KL boxes. Codes 2, 3 and 4 disable all four boxes. For example, checking
    ''' button 3 sets Def_Bouclage to 3 and leaves every box disabled.
    ''' </summary>
    Private Sub RadioButtonDef_Bouclage0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonDef_Bouclage0.CheckedChanged, RadioButtonDef_Bouclage1.CheckedChanged, RadioButtonDef_Bouclage2.CheckedChanged, RadioButtonDef_Bouclage3.CheckedChanged, RadioButtonDef_Bouclage4.CheckedChanged
        If RadioButtonDef_Bouclage0.Checked = True Then
            Def_Bouclage = 0
            TextBoxBouclage_Debit.Enabled = True
            TextBoxBouclage_DT.Enabled = True
            TextBoxBouclage_Long.Enabled = False
            TextBoxBouclage_KL.Enabled = False
        End If
        If RadioButtonDef_Bouclage1.Checked = True Then
            Def_Bouclage = 1
            TextBoxBouclage_Debit.Enabled = False
            TextBoxBouclage_DT.Enabled = False
            TextBoxBouclage_Long.Enabled = True
            TextBoxBouclage_KL.Enabled = True
        End If
        If RadioButtonDef_Bouclage2.Checked = True Then
            Def_Bouclage = 2
            TextBoxBouclage_Debit.Enabled = False
            TextBoxBouclage_DT.Enabled = False
            TextBoxBouclage_Long.Enabled = False
            TextBoxBouclage_KL.Enabled = False
        End If
        If RadioButtonDef_Bouclage3.Checked = True Then
            Def_Bouclage = 3
            TextBoxBouclage_Debit.Enabled = False
            TextBoxBouclage_DT.Enabled = False
            TextBoxBouclage_Long.Enabled = False
            TextBoxBouclage_KL.Enabled = False
        End If
        If RadioButtonDef_Bouclage4.Checked = True Then
            Def_Bouclage = 4
            TextBoxBouclage_Debit.Enabled = False
            TextBoxBouclage_DT.Enabled = False
            TextBoxBouclage_Long.Enabled = False
            TextBoxBouclage_KL.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Although it is named after button 1, this handler serves both buttons. DefET_EchExt 1
    ''' enables TextBoxET_KEchExtSpe and 0 disables it.
    ''' </summary>
    Private Sub RadioButtonDefET_EchExt1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonDefET_EchExt0.CheckedChanged, RadioButtonDefET_EchExt1.CheckedChanged
        If RadioButtonDefET_EchExt0.Checked Then
            DefET_EchExt = 0
            TextBoxET_KEchExtSpe.Enabled = False
        End If
        If RadioButtonDefET_EchExt1.Checked Then
            DefET_EchExt = 1
            TextBoxET_KEchExtSpe.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Code 1 enables both circuit inputs, TextBoxDefETCircuit_Long and TextBoxDefETCircuit_KL, and
    ''' code 0 disables both.
    ''' </summary>
    Private Sub RadioButtonDefET_Circuit1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonDefET_Circuit0.CheckedChanged, RadioButtonDefET_Circuit1.CheckedChanged
        If RadioButtonDefET_Circuit0.Checked Then
            DefET_Circuit = 0
            TextBoxDefETCircuit_Long.Enabled = False
            TextBoxDefETCircuit_KL.Enabled = False
        End If
        If RadioButtonDefET_Circuit1.Checked Then
            DefET_Circuit = 1
            TextBoxDefETCircuit_Long.Enabled = True
            TextBoxDefETCircuit_KL.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Here a whole group box is toggled rather than single text boxes. Def_Piscine 0 enables
    ''' GroupBoxDef_Piscine0, which gates every control inside it, and 1 disables it.
    ''' </summary>
    Private Sub RadioButtonDef_Piscine0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonDef_Piscine0.CheckedChanged, RadioButtonDef_Piscine1.CheckedChanged
        If RadioButtonDef_Piscine0.Checked Then
            Def_Piscine = 0
            GroupBoxDef_Piscine0.Enabled = True
        End If
        If RadioButtonDef_Piscine1.Checked Then
            Def_Piscine = 1
            GroupBoxDef_Piscine0.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The two basin group boxes are set as opposites. Code 0 enables the exterior box and disables
    ''' the interior one, and code 1 does the reverse. After either button is checked, exactly one
    ''' of the two boxes is usable.
    ''' </summary>
    Private Sub RadioButtonPiscine_Situation0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonPiscine_Situation0.CheckedChanged, RadioButtonPiscine_Situation1.CheckedChanged
        If RadioButtonPiscine_Situation0.Checked Then
            Piscine_Situation = 0
            GroupBoxBassinExterieur.Enabled = True
            GroupBoxBassinInterieur.Enabled = False
        End If
        If RadioButtonPiscine_Situation1.Checked Then
            Piscine_Situation = 1
            GroupBoxBassinExterieur.Enabled = False
            GroupBoxBassinInterieur.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Only Piscine_Exposition is stored. No control depends on this choice in this handler.
    ''' </summary>
    Private Sub RadioButtonPiscine_Exposition0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonPiscine_Exposition0.CheckedChanged, RadioButtonPiscine_Exposition1.CheckedChanged
        If RadioButtonPiscine_Exposition0.Checked Then Piscine_Exposition = 0
        If RadioButtonPiscine_Exposition1.Checked Then Piscine_Exposition = 1
    End Sub

    ''' <summary>
    ''' Piscine_Echangeur 1 enables TextBoxPiscine_PuissEchSpe and 0 disables it.
    ''' </summary>
    Private Sub RadioButtonPiscine_Echangeur1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonPiscine_Echangeur0.CheckedChanged, RadioButtonPiscine_Echangeur1.CheckedChanged
        If RadioButtonPiscine_Echangeur0.Checked Then
            Piscine_Echangeur = 0
            TextBoxPiscine_PuissEchSpe.Enabled = False
        End If
        If RadioButtonPiscine_Echangeur1.Checked Then
            Piscine_Echangeur = 1
            TextBoxPiscine_PuissEchSpe.Enabled = True
        End If
    End Sub

End Class
