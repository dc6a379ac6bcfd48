Partial Class AideSaisieInstallation
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AideSaisieInstallation))
        Me.FermeEnregistre = New System.Windows.Forms.Button()
        Me.SaveFileDialog_Enregistrer = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBoxVariantePiscine = New System.Windows.Forms.GroupBox()
        Me.RadioButtonVariantePiscine3 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonVariantePiscine2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonVariantePiscine1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonVariantePiscine0 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxDefinitionECS = New System.Windows.Forms.GroupBox()
        Me.GroupBoxEchangeurPrimaire = New System.Windows.Forms.GroupBox()
        Me.GroupBoxDefEch = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDefEch1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonDefEch0 = New System.Windows.Forms.RadioButton()
        Me.TextBoxKEchSpe = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.RadioButtonVarianteEchangeurPrimaire1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonVarianteEchangeurPrimaire0 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxVarianteStockageET = New System.Windows.Forms.GroupBox()
        Me.GroupBoxECSExterne = New System.Windows.Forms.GroupBox()
        Me.GroupBoxDefET_Circuit = New System.Windows.Forms.GroupBox()
        Me.TextBoxDefETCircuit_KL = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.RadioButtonDefET_Circuit1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonDefET_Circuit0 = New System.Windows.Forms.RadioButton()
        Me.TextBoxDefETCircuit_Long = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDefET_EchExt1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonDefET_EchExt0 = New System.Windows.Forms.RadioButton()
        Me.TextBoxET_KEchExtSpe = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GroupBoxECSImmerge = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDefET_EchImm1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonDefET_EchImm0 = New System.Windows.Forms.RadioButton()
        Me.TextBoxET_KEchImmSpe = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.RadioButtonVarianteStockageET1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonVarianteStockageET0 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxVarianteStockage = New System.Windows.Forms.GroupBox()
        Me.RadioButtonVarianteStockage1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonVarianteStockage0 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxDefinitionPiscine = New System.Windows.Forms.GroupBox()
        Me.GroupBoxDef_Piscine0 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxBassinInterieur = New System.Windows.Forms.GroupBox()
        Me.GroupBoxBassinExterieur = New System.Windows.Forms.GroupBox()
        Me.RadioButtonPiscine_Exposition1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonPiscine_Exposition0 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxSituationBassins = New System.Windows.Forms.GroupBox()
        Me.RadioButtonPiscine_Situation1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonPiscine_Situation0 = New System.Windows.Forms.RadioButton()
        Me.TextBoxPiscineRenouv = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBoxPiscine_ResistCouv = New System.Windows.Forms.TextBox()
        Me.TextBoxPiscine_Couverture = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBoxPiscine_Profondeur = New System.Windows.Forms.TextBox()
        Me.TextBoxPiscine_Surface = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.GroupBoxDefPiscine = New System.Windows.Forms.GroupBox()
        Me.RadioButtonDef_Piscine1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonDef_Piscine0 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxVarianteBouclage = New System.Windows.Forms.GroupBox()
        Me.GroupBoxDefinitionBouclage = New System.Windows.Forms.GroupBox()
        Me.TextBoxBouclage_KL = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextBoxBouclage_Long = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBoxBouclage_DT = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBoxBouclage_Debit = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.RadioButtonDef_Bouclage4 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonDef_Bouclage3 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonDef_Bouclage2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonDef_Bouclage1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonDef_Bouclage0 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonVarianteBouclage3 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonVarianteBouclage2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonVarianteBouclage1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonVarianteBouclage0 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxCapteur = New System.Windows.Forms.GroupBox()
        Me.GroupBoxDefCapteurSaisieManuelle = New System.Windows.Forms.GroupBox()
        Me.TextBoxCoef_a2 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBoxCoef_a1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBoxCoef_eta0 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxScapt_Uni = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxInclinaison = New System.Windows.Forms.TextBox()
        Me.TextBoxAzimuth = New System.Windows.Forms.TextBox()
        Me.TextBoxNbCapteur = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RadioButtonDef_Capteur1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonDef_Capteur0 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxBallonStockage = New System.Windows.Forms.GroupBox()
        Me.GroupBoxIsolationBallon = New System.Windows.Forms.GroupBox()
        Me.RadioButtonStock_NatureIsol1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonStock_NatureIsol0 = New System.Windows.Forms.RadioButton()
        Me.TextBoxStock_EpIsol = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBoxSituationBallon = New System.Windows.Forms.GroupBox()
        Me.RadioButtonStock_Situation1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonStock_Situation0 = New System.Windows.Forms.RadioButton()
        Me.TextBoxStock_Tenv = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBoxStock_VolUni = New System.Windows.Forms.TextBox()
        Me.TextBoxNbBallon = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBoxCircuitPrimaire = New System.Windows.Forms.GroupBox()
        Me.TextBoxPrimaire_KL = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.RadioButtonDefPrimaire1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonDefPrimaire0 = New System.Windows.Forms.RadioButton()
        Me.TextBoxPrimaireLong = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBoxPiscine_TempInt = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.GroupBoxEchangeurPiscine = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonPiscine_Echangeur1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonPiscine_Echangeur0 = New System.Windows.Forms.RadioButton()
        Me.TextBoxPiscine_PuissEchSpe = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.GroupBoxVariantePiscine.SuspendLayout()
        Me.GroupBoxDefinitionECS.SuspendLayout()
        Me.GroupBoxEchangeurPrimaire.SuspendLayout()
        Me.GroupBoxDefEch.SuspendLayout()
        Me.GroupBoxVarianteStockageET.SuspendLayout()
        Me.GroupBoxECSExterne.SuspendLayout()
        Me.GroupBoxDefET_Circuit.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxECSImmerge.SuspendLayout()
        Me.GroupBoxVarianteStockage.SuspendLayout()
        Me.GroupBoxDefinitionPiscine.SuspendLayout()
        Me.GroupBoxDef_Piscine0.SuspendLayout()
        Me.GroupBoxBassinInterieur.SuspendLayout()
        Me.GroupBoxBassinExterieur.SuspendLayout()
        Me.GroupBoxSituationBassins.SuspendLayout()
        Me.GroupBoxDefPiscine.SuspendLayout()
        Me.GroupBoxVarianteBouclage.SuspendLayout()
        Me.GroupBoxDefinitionBouclage.SuspendLayout()
        Me.GroupBoxCapteur.SuspendLayout()
        Me.GroupBoxDefCapteurSaisieManuelle.SuspendLayout()
        Me.GroupBoxBallonStockage.SuspendLayout()
        Me.GroupBoxIsolationBallon.SuspendLayout()
        Me.GroupBoxSituationBallon.SuspendLayout()
        Me.GroupBoxCircuitPrimaire.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBoxEchangeurPiscine.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'FermeEnregistre
        '
        Me.FermeEnregistre.Location = New System.Drawing.Point(873, 861)
        Me.FermeEnregistre.Name = "FermeEnregistre"
        Me.FermeEnregistre.Size = New System.Drawing.Size(221, 35)
        Me.FermeEnregistre.TabIndex = 0
        Me.FermeEnregistre.Text = "Fermer et enregistrer"
        Me.FermeEnregistre.UseVisualStyleBackColor = True
        '
        'SaveFileDialog_Enregistrer
        '
        Me.SaveFileDialog_Enregistrer.Filter = "Fichiers installation (*.inst)|*.inst"
        '
        'GroupBoxVariantePiscine
        '
        Me.GroupBoxVariantePiscine.Controls.Add(Me.RadioButtonVariantePiscine3)
        Me.GroupBoxVariantePiscine.Controls.Add(Me.RadioButtonVariantePiscine2)
        Me.GroupBoxVariantePiscine.Controls.Add(Me.RadioButtonVariantePiscine1)
        Me.GroupBoxVariantePiscine.Controls.Add(Me.RadioButtonVariantePiscine0)
        Me.GroupBoxVariantePiscine.Location = New System.Drawing.Point(12, 12)
        Me.GroupBoxVariantePiscine.Name = "GroupBoxVariantePiscine"
        Me.GroupBoxVariantePiscine.Size = New System.Drawing.Size(694, 132)
        Me.GroupBoxVariantePiscine.TabIndex = 1
        Me.GroupBoxVariantePiscine.TabStop = False
        Me.GroupBoxVariantePiscine.Text = "Y a t-il une piscine, et quelle fonction assure le solaire ?"
        '
        'RadioButtonVariantePiscine3
        '
        Me.RadioButtonVariantePiscine3.AutoSize = True
        Me.RadioButtonVariantePiscine3.Location = New System.Drawing.Point(6, 99)
        Me.RadioButtonVariantePiscine3.Name = "RadioButtonVariantePiscine3"
        Me.RadioButtonVariantePiscine3.Size = New System.Drawing.Size(492, 20)
        Me.RadioButtonVariantePiscine3.TabIndex = 3
        Me.RadioButtonVariantePiscine3.Text = "3 = Piscine présente : le solaire assure uniquement le réchauffage des bassins"
        Me.RadioButtonVariantePiscine3.UseVisualStyleBackColor = True
        '
        'RadioButtonVariantePiscine2
        '
        Me.RadioButtonVariantePiscine2.AutoSize = True
        Me.RadioButtonVariantePiscine2.Location = New System.Drawing.Point(6, 73)
        Me.RadioButtonVariantePiscine2.Name = "RadioButtonVariantePiscine2"
        Me.RadioButtonVariantePiscine2.Size = New System.Drawing.Size(654, 20)
        Me.RadioButtonVariantePiscine2.TabIndex = 2
        Me.RadioButtonVariantePiscine2.Text = "2 = Piscine présente : le solaire assure le réchauffage de l'eau des douches et l" &
    "e réchauffage des bassins"
        Me.RadioButtonVariantePiscine2.UseVisualStyleBackColor = True
        '
        'RadioButtonVariantePiscine1
        '
        Me.RadioButtonVariantePiscine1.AutoSize = True
        Me.RadioButtonVariantePiscine1.Location = New System.Drawing.Point(6, 47)
        Me.RadioButtonVariantePiscine1.Name = "RadioButtonVariantePiscine1"
        Me.RadioButtonVariantePiscine1.Size = New System.Drawing.Size(655, 20)
        Me.RadioButtonVariantePiscine1.TabIndex = 1
        Me.RadioButtonVariantePiscine1.Text = "1 = Piscine présente : le solaire assure le réchauffage de l'eau des douches et d" &
    "e l'eau de renouvellement"
        Me.RadioButtonVariantePiscine1.UseVisualStyleBackColor = True
        '
        'RadioButtonVariantePiscine0
        '
        Me.RadioButtonVariantePiscine0.AutoSize = True
        Me.RadioButtonVariantePiscine0.Checked = True
        Me.RadioButtonVariantePiscine0.Location = New System.Drawing.Point(6, 21)
        Me.RadioButtonVariantePiscine0.Name = "RadioButtonVariantePiscine0"
        Me.RadioButtonVariantePiscine0.Size = New System.Drawing.Size(137, 20)
        Me.RadioButtonVariantePiscine0.TabIndex = 0
        Me.RadioButtonVariantePiscine0.TabStop = True
        Me.RadioButtonVariantePiscine0.Text = "0 = Pas de piscine"
        Me.RadioButtonVariantePiscine0.UseVisualStyleBackColor = True
        '
        'GroupBoxDefinitionECS
        '
        Me.GroupBoxDefinitionECS.Controls.Add(Me.GroupBoxEchangeurPrimaire)
        Me.GroupBoxDefinitionECS.Controls.Add(Me.GroupBoxVarianteStockageET)
        Me.GroupBoxDefinitionECS.Controls.Add(Me.GroupBoxVarianteStockage)
        Me.GroupBoxDefinitionECS.Location = New System.Drawing.Point(12, 150)
        Me.GroupBoxDefinitionECS.Name = "GroupBoxDefinitionECS"
        Me.GroupBoxDefinitionECS.Size = New System.Drawing.Size(694, 698)
        Me.GroupBoxDefinitionECS.TabIndex = 2
        Me.GroupBoxDefinitionECS.TabStop = False
        Me.GroupBoxDefinitionECS.Text = "Comment est configurée l'installation solaire pour l'ECS ?"
        '
        'GroupBoxEchangeurPrimaire
        '
        Me.GroupBoxEchangeurPrimaire.Controls.Add(Me.GroupBoxDefEch)
        Me.GroupBoxEchangeurPrimaire.Controls.Add(Me.RadioButtonVarianteEchangeurPrimaire1)
        Me.GroupBoxEchangeurPrimaire.Controls.Add(Me.RadioButtonVarianteEchangeurPrimaire0)
        Me.GroupBoxEchangeurPrimaire.Location = New System.Drawing.Point(5, 96)
        Me.GroupBoxEchangeurPrimaire.Name = "GroupBoxEchangeurPrimaire"
        Me.GroupBoxEchangeurPrimaire.Size = New System.Drawing.Size(683, 139)
        Me.GroupBoxEchangeurPrimaire.TabIndex = 2
        Me.GroupBoxEchangeurPrimaire.TabStop = False
        Me.GroupBoxEchangeurPrimaire.Text = "L'energie solaire est transférée au ballon solaire par :"
        '
        'GroupBoxDefEch
        '
        Me.GroupBoxDefEch.Controls.Add(Me.RadioButtonDefEch1)
        Me.GroupBoxDefEch.Controls.Add(Me.RadioButtonDefEch0)
        Me.GroupBoxDefEch.Controls.Add(Me.TextBoxKEchSpe)
        Me.GroupBoxDefEch.Controls.Add(Me.Label9)
        Me.GroupBoxDefEch.Location = New System.Drawing.Point(6, 47)
        Me.GroupBoxDefEch.Name = "GroupBoxDefEch"
        Me.GroupBoxDefEch.Size = New System.Drawing.Size(671, 80)
        Me.GroupBoxDefEch.TabIndex = 2
        Me.GroupBoxDefEch.TabStop = False
        Me.GroupBoxDefEch.Text = "Caractéristiques de l'échangeur"
        '
        'RadioButtonDefEch1
        '
        Me.RadioButtonDefEch1.AutoSize = True
        Me.RadioButtonDefEch1.Location = New System.Drawing.Point(481, 21)
        Me.RadioButtonDefEch1.Name = "RadioButtonDefEch1"
        Me.RadioButtonDefEch1.Size = New System.Drawing.Size(144, 20)
        Me.RadioButtonDefEch1.TabIndex = 21
        Me.RadioButtonDefEch1.Text = "1 = Saisie manuelle"
        Me.RadioButtonDefEch1.UseVisualStyleBackColor = True
        '
        'RadioButtonDefEch0
        '
        Me.RadioButtonDefEch0.AutoSize = True
        Me.RadioButtonDefEch0.Checked = True
        Me.RadioButtonDefEch0.Location = New System.Drawing.Point(13, 21)
        Me.RadioButtonDefEch0.Name = "RadioButtonDefEch0"
        Me.RadioButtonDefEch0.Size = New System.Drawing.Size(162, 20)
        Me.RadioButtonDefEch0.TabIndex = 20
        Me.RadioButtonDefEch0.TabStop = True
        Me.RadioButtonDefEch0.Text = "0 = Calcul automatique"
        Me.RadioButtonDefEch0.UseVisualStyleBackColor = True
        '
        'TextBoxKEchSpe
        '
        Me.TextBoxKEchSpe.Location = New System.Drawing.Point(606, 47)
        Me.TextBoxKEchSpe.Name = "TextBoxKEchSpe"
        Me.TextBoxKEchSpe.Size = New System.Drawing.Size(39, 22)
        Me.TextBoxKEchSpe.TabIndex = 19
        Me.TextBoxKEchSpe.Text = "100"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(219, 50)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(385, 16)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Puissance spécifique de l’échangeur  (W/°C par m² de capteur) :"
        '
        'RadioButtonVarianteEchangeurPrimaire1
        '
        Me.RadioButtonVarianteEchangeurPrimaire1.AutoSize = True
        Me.RadioButtonVarianteEchangeurPrimaire1.Location = New System.Drawing.Point(303, 21)
        Me.RadioButtonVarianteEchangeurPrimaire1.Name = "RadioButtonVarianteEchangeurPrimaire1"
        Me.RadioButtonVarianteEchangeurPrimaire1.Size = New System.Drawing.Size(160, 20)
        Me.RadioButtonVarianteEchangeurPrimaire1.TabIndex = 1
        Me.RadioButtonVarianteEchangeurPrimaire1.Text = "1 = Echangeur externe"
        Me.RadioButtonVarianteEchangeurPrimaire1.UseVisualStyleBackColor = True
        '
        'RadioButtonVarianteEchangeurPrimaire0
        '
        Me.RadioButtonVarianteEchangeurPrimaire0.AutoSize = True
        Me.RadioButtonVarianteEchangeurPrimaire0.Checked = True
        Me.RadioButtonVarianteEchangeurPrimaire0.Location = New System.Drawing.Point(19, 21)
        Me.RadioButtonVarianteEchangeurPrimaire0.Name = "RadioButtonVarianteEchangeurPrimaire0"
        Me.RadioButtonVarianteEchangeurPrimaire0.Size = New System.Drawing.Size(233, 20)
        Me.RadioButtonVarianteEchangeurPrimaire0.TabIndex = 0
        Me.RadioButtonVarianteEchangeurPrimaire0.TabStop = True
        Me.RadioButtonVarianteEchangeurPrimaire0.Text = "0 = Echangeur noyé dans le ballon"
        Me.RadioButtonVarianteEchangeurPrimaire0.UseVisualStyleBackColor = True
        '
        'GroupBoxVarianteStockageET
        '
        Me.GroupBoxVarianteStockageET.Controls.Add(Me.GroupBoxECSExterne)
        Me.GroupBoxVarianteStockageET.Controls.Add(Me.GroupBoxECSImmerge)
        Me.GroupBoxVarianteStockageET.Controls.Add(Me.RadioButtonVarianteStockageET1)
        Me.GroupBoxVarianteStockageET.Controls.Add(Me.RadioButtonVarianteStockageET0)
        Me.GroupBoxVarianteStockageET.Location = New System.Drawing.Point(5, 241)
        Me.GroupBoxVarianteStockageET.Name = "GroupBoxVarianteStockageET"
        Me.GroupBoxVarianteStockageET.Size = New System.Drawing.Size(682, 451)
        Me.GroupBoxVarianteStockageET.TabIndex = 1
        Me.GroupBoxVarianteStockageET.TabStop = False
        Me.GroupBoxVarianteStockageET.Text = "Comment est assurée la production d'ECS instantanée ?"
        '
        'GroupBoxECSExterne
        '
        Me.GroupBoxECSExterne.Controls.Add(Me.GroupBoxDefET_Circuit)
        Me.GroupBoxECSExterne.Controls.Add(Me.GroupBox1)
        Me.GroupBoxECSExterne.Location = New System.Drawing.Point(6, 197)
        Me.GroupBoxECSExterne.Name = "GroupBoxECSExterne"
        Me.GroupBoxECSExterne.Size = New System.Drawing.Size(670, 248)
        Me.GroupBoxECSExterne.TabIndex = 5
        Me.GroupBoxECSExterne.TabStop = False
        Me.GroupBoxECSExterne.Text = "Définition de l'échangeur ECS externe et du circuit"
        '
        'GroupBoxDefET_Circuit
        '
        Me.GroupBoxDefET_Circuit.Controls.Add(Me.TextBoxDefETCircuit_KL)
        Me.GroupBoxDefET_Circuit.Controls.Add(Me.Label17)
        Me.GroupBoxDefET_Circuit.Controls.Add(Me.RadioButtonDefET_Circuit1)
        Me.GroupBoxDefET_Circuit.Controls.Add(Me.RadioButtonDefET_Circuit0)
        Me.GroupBoxDefET_Circuit.Controls.Add(Me.TextBoxDefETCircuit_Long)
        Me.GroupBoxDefET_Circuit.Controls.Add(Me.Label18)
        Me.GroupBoxDefET_Circuit.Location = New System.Drawing.Point(12, 110)
        Me.GroupBoxDefET_Circuit.Name = "GroupBoxDefET_Circuit"
        Me.GroupBoxDefET_Circuit.Size = New System.Drawing.Size(652, 115)
        Me.GroupBoxDefET_Circuit.TabIndex = 13
        Me.GroupBoxDefET_Circuit.TabStop = False
        Me.GroupBoxDefET_Circuit.Text = "Circuit Echangeur ECS :"
        '
        'TextBoxDefETCircuit_KL
        '
        Me.TextBoxDefETCircuit_KL.Location = New System.Drawing.Point(599, 76)
        Me.TextBoxDefETCircuit_KL.Name = "TextBoxDefETCircuit_KL"
        Me.TextBoxDefETCircuit_KL.Size = New System.Drawing.Size(39, 22)
        Me.TextBoxDefETCircuit_KL.TabIndex = 15
        Me.TextBoxDefETCircuit_KL.Text = "0.2"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(244, 80)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(354, 16)
        Me.Label17.TabIndex = 14
        Me.Label17.Text = "Coefficient de pertes linéiques du circuit primaire (W/°C.m) :"
        '
        'RadioButtonDefET_Circuit1
        '
        Me.RadioButtonDefET_Circuit1.AutoSize = True
        Me.RadioButtonDefET_Circuit1.Location = New System.Drawing.Point(469, 21)
        Me.RadioButtonDefET_Circuit1.Name = "RadioButtonDefET_Circuit1"
        Me.RadioButtonDefET_Circuit1.Size = New System.Drawing.Size(144, 20)
        Me.RadioButtonDefET_Circuit1.TabIndex = 13
        Me.RadioButtonDefET_Circuit1.Text = "1 = Saisie manuelle"
        Me.RadioButtonDefET_Circuit1.UseVisualStyleBackColor = True
        '
        'RadioButtonDefET_Circuit0
        '
        Me.RadioButtonDefET_Circuit0.AutoSize = True
        Me.RadioButtonDefET_Circuit0.Checked = True
        Me.RadioButtonDefET_Circuit0.Location = New System.Drawing.Point(21, 21)
        Me.RadioButtonDefET_Circuit0.Name = "RadioButtonDefET_Circuit0"
        Me.RadioButtonDefET_Circuit0.Size = New System.Drawing.Size(162, 20)
        Me.RadioButtonDefET_Circuit0.TabIndex = 12
        Me.RadioButtonDefET_Circuit0.TabStop = True
        Me.RadioButtonDefET_Circuit0.Text = "0 = Calcul automatique"
        Me.RadioButtonDefET_Circuit0.UseVisualStyleBackColor = True
        '
        'TextBoxDefETCircuit_Long
        '
        Me.TextBoxDefETCircuit_Long.Location = New System.Drawing.Point(598, 46)
        Me.TextBoxDefETCircuit_Long.Name = "TextBoxDefETCircuit_Long"
        Me.TextBoxDefETCircuit_Long.Size = New System.Drawing.Size(39, 22)
        Me.TextBoxDefETCircuit_Long.TabIndex = 8
        Me.TextBoxDefETCircuit_Long.Text = "50"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(395, 50)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(198, 16)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "Longueur du circuit primaire (m) :"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButtonDefET_EchExt1)
        Me.GroupBox1.Controls.Add(Me.RadioButtonDefET_EchExt0)
        Me.GroupBox1.Controls.Add(Me.TextBoxET_KEchExtSpe)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 23)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(652, 77)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Définition de l'échangeur ECS externe"
        '
        'RadioButtonDefET_EchExt1
        '
        Me.RadioButtonDefET_EchExt1.AutoSize = True
        Me.RadioButtonDefET_EchExt1.Location = New System.Drawing.Point(469, 21)
        Me.RadioButtonDefET_EchExt1.Name = "RadioButtonDefET_EchExt1"
        Me.RadioButtonDefET_EchExt1.Size = New System.Drawing.Size(144, 20)
        Me.RadioButtonDefET_EchExt1.TabIndex = 25
        Me.RadioButtonDefET_EchExt1.Text = "1 = Saisie manuelle"
        Me.RadioButtonDefET_EchExt1.UseVisualStyleBackColor = True
        '
        'RadioButtonDefET_EchExt0
        '
        Me.RadioButtonDefET_EchExt0.AutoSize = True
        Me.RadioButtonDefET_EchExt0.Checked = True
        Me.RadioButtonDefET_EchExt0.Location = New System.Drawing.Point(26, 20)
        Me.RadioButtonDefET_EchExt0.Name = "RadioButtonDefET_EchExt0"
        Me.RadioButtonDefET_EchExt0.Size = New System.Drawing.Size(162, 20)
        Me.RadioButtonDefET_EchExt0.TabIndex = 24
        Me.RadioButtonDefET_EchExt0.TabStop = True
        Me.RadioButtonDefET_EchExt0.Text = "0 = Calcul automatique"
        Me.RadioButtonDefET_EchExt0.UseVisualStyleBackColor = True
        '
        'TextBoxET_KEchExtSpe
        '
        Me.TextBoxET_KEchExtSpe.Location = New System.Drawing.Point(601, 43)
        Me.TextBoxET_KEchExtSpe.Name = "TextBoxET_KEchExtSpe"
        Me.TextBoxET_KEchExtSpe.Size = New System.Drawing.Size(39, 22)
        Me.TextBoxET_KEchExtSpe.TabIndex = 23
        Me.TextBoxET_KEchExtSpe.Text = "100"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(214, 46)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(385, 16)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = "Puissance spécifique de l’échangeur  (W/°C par m² de capteur) :"
        '
        'GroupBoxECSImmerge
        '
        Me.GroupBoxECSImmerge.Controls.Add(Me.RadioButtonDefET_EchImm1)
        Me.GroupBoxECSImmerge.Controls.Add(Me.RadioButtonDefET_EchImm0)
        Me.GroupBoxECSImmerge.Controls.Add(Me.TextBoxET_KEchImmSpe)
        Me.GroupBoxECSImmerge.Controls.Add(Me.Label11)
        Me.GroupBoxECSImmerge.Location = New System.Drawing.Point(6, 87)
        Me.GroupBoxECSImmerge.Name = "GroupBoxECSImmerge"
        Me.GroupBoxECSImmerge.Size = New System.Drawing.Size(670, 100)
        Me.GroupBoxECSImmerge.TabIndex = 4
        Me.GroupBoxECSImmerge.TabStop = False
        Me.GroupBoxECSImmerge.Text = "Définition de l'échangeur ECS immergé"
        '
        'RadioButtonDefET_EchImm1
        '
        Me.RadioButtonDefET_EchImm1.AutoSize = True
        Me.RadioButtonDefET_EchImm1.Location = New System.Drawing.Point(481, 28)
        Me.RadioButtonDefET_EchImm1.Name = "RadioButtonDefET_EchImm1"
        Me.RadioButtonDefET_EchImm1.Size = New System.Drawing.Size(144, 20)
        Me.RadioButtonDefET_EchImm1.TabIndex = 25
        Me.RadioButtonDefET_EchImm1.Text = "1 = Saisie manuelle"
        Me.RadioButtonDefET_EchImm1.UseVisualStyleBackColor = True
        '
        'RadioButtonDefET_EchImm0
        '
        Me.RadioButtonDefET_EchImm0.AutoSize = True
        Me.RadioButtonDefET_EchImm0.Checked = True
        Me.RadioButtonDefET_EchImm0.Location = New System.Drawing.Point(26, 28)
        Me.RadioButtonDefET_EchImm0.Name = "RadioButtonDefET_EchImm0"
        Me.RadioButtonDefET_EchImm0.Size = New System.Drawing.Size(162, 20)
        Me.RadioButtonDefET_EchImm0.TabIndex = 24
        Me.RadioButtonDefET_EchImm0.TabStop = True
        Me.RadioButtonDefET_EchImm0.Text = "0 = Calcul automatique"
        Me.RadioButtonDefET_EchImm0.UseVisualStyleBackColor = True
        '
        'TextBoxET_KEchImmSpe
        '
        Me.TextBoxET_KEchImmSpe.Location = New System.Drawing.Point(606, 51)
        Me.TextBoxET_KEchImmSpe.Name = "TextBoxET_KEchImmSpe"
        Me.TextBoxET_KEchImmSpe.Size = New System.Drawing.Size(39, 22)
        Me.TextBoxET_KEchImmSpe.TabIndex = 23
        Me.TextBoxET_KEchImmSpe.Text = "100"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(219, 54)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(385, 16)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Puissance spécifique de l’échangeur  (W/°C par m² de capteur) :"
        '
        'RadioButtonVarianteStockageET1
        '
        Me.RadioButtonVarianteStockageET1.AutoSize = True
        Me.RadioButtonVarianteStockageET1.Location = New System.Drawing.Point(18, 61)
        Me.RadioButtonVarianteStockageET1.Name = "RadioButtonVarianteStockageET1"
        Me.RadioButtonVarianteStockageET1.Size = New System.Drawing.Size(504, 20)
        Me.RadioButtonVarianteStockageET1.TabIndex = 3
        Me.RadioButtonVarianteStockageET1.Text = "1 = Echangeur de préparartion ECS externe au ballon avec pompe de circulation"
        Me.RadioButtonVarianteStockageET1.UseVisualStyleBackColor = True
        '
        'RadioButtonVarianteStockageET0
        '
        Me.RadioButtonVarianteStockageET0.AutoSize = True
        Me.RadioButtonVarianteStockageET0.Checked = True
        Me.RadioButtonVarianteStockageET0.Location = New System.Drawing.Point(18, 30)
        Me.RadioButtonVarianteStockageET0.Name = "RadioButtonVarianteStockageET0"
        Me.RadioButtonVarianteStockageET0.Size = New System.Drawing.Size(354, 20)
        Me.RadioButtonVarianteStockageET0.TabIndex = 2
        Me.RadioButtonVarianteStockageET0.TabStop = True
        Me.RadioButtonVarianteStockageET0.Text = "0 = Echangeur de préparation ECS noyé dans le ballon"
        Me.RadioButtonVarianteStockageET0.UseVisualStyleBackColor = True
        '
        'GroupBoxVarianteStockage
        '
        Me.GroupBoxVarianteStockage.Controls.Add(Me.RadioButtonVarianteStockage1)
        Me.GroupBoxVarianteStockage.Controls.Add(Me.RadioButtonVarianteStockage0)
        Me.GroupBoxVarianteStockage.Location = New System.Drawing.Point(6, 25)
        Me.GroupBoxVarianteStockage.Name = "GroupBoxVarianteStockage"
        Me.GroupBoxVarianteStockage.Size = New System.Drawing.Size(682, 59)
        Me.GroupBoxVarianteStockage.TabIndex = 0
        Me.GroupBoxVarianteStockage.TabStop = False
        Me.GroupBoxVarianteStockage.Text = "Quelle est le fluide de stockage ?"
        '
        'RadioButtonVarianteStockage1
        '
        Me.RadioButtonVarianteStockage1.AutoSize = True
        Me.RadioButtonVarianteStockage1.Location = New System.Drawing.Point(303, 21)
        Me.RadioButtonVarianteStockage1.Name = "RadioButtonVarianteStockage1"
        Me.RadioButtonVarianteStockage1.Size = New System.Drawing.Size(211, 20)
        Me.RadioButtonVarianteStockage1.TabIndex = 1
        Me.RadioButtonVarianteStockage1.Text = "1 = Stockage en eau technique"
        Me.RadioButtonVarianteStockage1.UseVisualStyleBackColor = True
        '
        'RadioButtonVarianteStockage0
        '
        Me.RadioButtonVarianteStockage0.AutoSize = True
        Me.RadioButtonVarianteStockage0.Checked = True
        Me.RadioButtonVarianteStockage0.Location = New System.Drawing.Point(19, 21)
        Me.RadioButtonVarianteStockage0.Name = "RadioButtonVarianteStockage0"
        Me.RadioButtonVarianteStockage0.Size = New System.Drawing.Size(252, 20)
        Me.RadioButtonVarianteStockage0.TabIndex = 0
        Me.RadioButtonVarianteStockage0.TabStop = True
        Me.RadioButtonVarianteStockage0.Text = "0 = Stockage en eau chaude sanitaire"
        Me.RadioButtonVarianteStockage0.UseVisualStyleBackColor = True
        '
        'GroupBoxDefinitionPiscine
        '
        Me.GroupBoxDefinitionPiscine.Controls.Add(Me.GroupBoxEchangeurPiscine)
        Me.GroupBoxDefinitionPiscine.Controls.Add(Me.GroupBoxDef_Piscine0)
        Me.GroupBoxDefinitionPiscine.Controls.Add(Me.GroupBoxDefPiscine)
        Me.GroupBoxDefinitionPiscine.Location = New System.Drawing.Point(1288, 365)
        Me.GroupBoxDefinitionPiscine.Name = "GroupBoxDefinitionPiscine"
        Me.GroupBoxDefinitionPiscine.Size = New System.Drawing.Size(606, 549)
        Me.GroupBoxDefinitionPiscine.TabIndex = 3
        Me.GroupBoxDefinitionPiscine.TabStop = False
        Me.GroupBoxDefinitionPiscine.Text = "Comment est configurée l'installation solaire pour la piscine ?"
        '
        'GroupBoxDef_Piscine0
        '
        Me.GroupBoxDef_Piscine0.Controls.Add(Me.GroupBoxBassinInterieur)
        Me.GroupBoxDef_Piscine0.Controls.Add(Me.GroupBoxBassinExterieur)
        Me.GroupBoxDef_Piscine0.Controls.Add(Me.GroupBoxSituationBassins)
        Me.GroupBoxDef_Piscine0.Controls.Add(Me.TextBoxPiscineRenouv)
        Me.GroupBoxDef_Piscine0.Controls.Add(Me.Label27)
        Me.GroupBoxDef_Piscine0.Controls.Add(Me.TextBoxPiscine_ResistCouv)
        Me.GroupBoxDef_Piscine0.Controls.Add(Me.TextBoxPiscine_Couverture)
        Me.GroupBoxDef_Piscine0.Controls.Add(Me.Label25)
        Me.GroupBoxDef_Piscine0.Controls.Add(Me.Label26)
        Me.GroupBoxDef_Piscine0.Controls.Add(Me.TextBoxPiscine_Profondeur)
        Me.GroupBoxDef_Piscine0.Controls.Add(Me.TextBoxPiscine_Surface)
        Me.GroupBoxDef_Piscine0.Controls.Add(Me.Label23)
        Me.GroupBoxDef_Piscine0.Controls.Add(Me.Label24)
        Me.GroupBoxDef_Piscine0.Location = New System.Drawing.Point(12, 217)
        Me.GroupBoxDef_Piscine0.Name = "GroupBoxDef_Piscine0"
        Me.GroupBoxDef_Piscine0.Size = New System.Drawing.Size(588, 326)
        Me.GroupBoxDef_Piscine0.TabIndex = 12
        Me.GroupBoxDef_Piscine0.TabStop = False
        Me.GroupBoxDef_Piscine0.Text = "Caracteristiques du bassin"
        '
        'GroupBoxBassinInterieur
        '
        Me.GroupBoxBassinInterieur.Controls.Add(Me.TextBoxPiscine_TempInt)
        Me.GroupBoxBassinInterieur.Controls.Add(Me.Label28)
        Me.GroupBoxBassinInterieur.Location = New System.Drawing.Point(6, 264)
        Me.GroupBoxBassinInterieur.Name = "GroupBoxBassinInterieur"
        Me.GroupBoxBassinInterieur.Size = New System.Drawing.Size(576, 53)
        Me.GroupBoxBassinInterieur.TabIndex = 21
        Me.GroupBoxBassinInterieur.TabStop = False
        Me.GroupBoxBassinInterieur.Text = "Ambiance des bassins intérieurs :"
        '
        'GroupBoxBassinExterieur
        '
        Me.GroupBoxBassinExterieur.Controls.Add(Me.GroupBox2)
        Me.GroupBoxBassinExterieur.Controls.Add(Me.RadioButtonPiscine_Exposition1)
        Me.GroupBoxBassinExterieur.Controls.Add(Me.RadioButtonPiscine_Exposition0)
        Me.GroupBoxBassinExterieur.Location = New System.Drawing.Point(6, 205)
        Me.GroupBoxBassinExterieur.Name = "GroupBoxBassinExterieur"
        Me.GroupBoxBassinExterieur.Size = New System.Drawing.Size(576, 53)
        Me.GroupBoxBassinExterieur.TabIndex = 20
        Me.GroupBoxBassinExterieur.TabStop = False
        Me.GroupBoxBassinExterieur.Text = "Exposition au vent des bassins extérieurs :"
        '
        'RadioButtonPiscine_Exposition1
        '
        Me.RadioButtonPiscine_Exposition1.AutoSize = True
        Me.RadioButtonPiscine_Exposition1.Location = New System.Drawing.Point(308, 21)
        Me.RadioButtonPiscine_Exposition1.Name = "RadioButtonPiscine_Exposition1"
        Me.RadioButtonPiscine_Exposition1.Size = New System.Drawing.Size(165, 20)
        Me.RadioButtonPiscine_Exposition1.TabIndex = 19
        Me.RadioButtonPiscine_Exposition1.Text = "1 = Site exposé au vent"
        Me.RadioButtonPiscine_Exposition1.UseVisualStyleBackColor = True
        '
        'RadioButtonPiscine_Exposition0
        '
        Me.RadioButtonPiscine_Exposition0.AutoSize = True
        Me.RadioButtonPiscine_Exposition0.Checked = True
        Me.RadioButtonPiscine_Exposition0.Location = New System.Drawing.Point(20, 21)
        Me.RadioButtonPiscine_Exposition0.Name = "RadioButtonPiscine_Exposition0"
        Me.RadioButtonPiscine_Exposition0.Size = New System.Drawing.Size(167, 20)
        Me.RadioButtonPiscine_Exposition0.TabIndex = 18
        Me.RadioButtonPiscine_Exposition0.TabStop = True
        Me.RadioButtonPiscine_Exposition0.Text = "0 = Site protégé du vent"
        Me.RadioButtonPiscine_Exposition0.UseVisualStyleBackColor = True
        '
        'GroupBoxSituationBassins
        '
        Me.GroupBoxSituationBassins.Controls.Add(Me.RadioButtonPiscine_Situation1)
        Me.GroupBoxSituationBassins.Controls.Add(Me.RadioButtonPiscine_Situation0)
        Me.GroupBoxSituationBassins.Location = New System.Drawing.Point(6, 143)
        Me.GroupBoxSituationBassins.Name = "GroupBoxSituationBassins"
        Me.GroupBoxSituationBassins.Size = New System.Drawing.Size(576, 53)
        Me.GroupBoxSituationBassins.TabIndex = 19
        Me.GroupBoxSituationBassins.TabStop = False
        Me.GroupBoxSituationBassins.Text = "Situation des bassins :"
        '
        'RadioButtonPiscine_Situation1
        '
        Me.RadioButtonPiscine_Situation1.AutoSize = True
        Me.RadioButtonPiscine_Situation1.Location = New System.Drawing.Point(305, 21)
        Me.RadioButtonPiscine_Situation1.Name = "RadioButtonPiscine_Situation1"
        Me.RadioButtonPiscine_Situation1.Size = New System.Drawing.Size(95, 20)
        Me.RadioButtonPiscine_Situation1.TabIndex = 19
        Me.RadioButtonPiscine_Situation1.Text = "1 = Intérieur"
        Me.RadioButtonPiscine_Situation1.UseVisualStyleBackColor = True
        '
        'RadioButtonPiscine_Situation0
        '
        Me.RadioButtonPiscine_Situation0.AutoSize = True
        Me.RadioButtonPiscine_Situation0.Checked = True
        Me.RadioButtonPiscine_Situation0.Location = New System.Drawing.Point(20, 21)
        Me.RadioButtonPiscine_Situation0.Name = "RadioButtonPiscine_Situation0"
        Me.RadioButtonPiscine_Situation0.Size = New System.Drawing.Size(100, 20)
        Me.RadioButtonPiscine_Situation0.TabIndex = 18
        Me.RadioButtonPiscine_Situation0.TabStop = True
        Me.RadioButtonPiscine_Situation0.Text = "0 = Extérieur"
        Me.RadioButtonPiscine_Situation0.UseVisualStyleBackColor = True
        '
        'TextBoxPiscineRenouv
        '
        Me.TextBoxPiscineRenouv.Location = New System.Drawing.Point(493, 120)
        Me.TextBoxPiscineRenouv.Name = "TextBoxPiscineRenouv"
        Me.TextBoxPiscineRenouv.Size = New System.Drawing.Size(39, 22)
        Me.TextBoxPiscineRenouv.TabIndex = 18
        Me.TextBoxPiscineRenouv.Text = "1"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(19, 123)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(460, 16)
        Me.Label27.TabIndex = 17
        Me.Label27.Text = "Taux de renouvellement d’eau des bassins (en % du volume du bassin) (%) :"
        '
        'TextBoxPiscine_ResistCouv
        '
        Me.TextBoxPiscine_ResistCouv.Location = New System.Drawing.Point(493, 96)
        Me.TextBoxPiscine_ResistCouv.Name = "TextBoxPiscine_ResistCouv"
        Me.TextBoxPiscine_ResistCouv.Size = New System.Drawing.Size(39, 22)
        Me.TextBoxPiscine_ResistCouv.TabIndex = 16
        Me.TextBoxPiscine_ResistCouv.Text = "0.05"
        '
        'TextBoxPiscine_Couverture
        '
        Me.TextBoxPiscine_Couverture.Location = New System.Drawing.Point(493, 70)
        Me.TextBoxPiscine_Couverture.Name = "TextBoxPiscine_Couverture"
        Me.TextBoxPiscine_Couverture.Size = New System.Drawing.Size(39, 22)
        Me.TextBoxPiscine_Couverture.TabIndex = 15
        Me.TextBoxPiscine_Couverture.Text = "8"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(19, 99)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(377, 16)
        Me.Label25.TabIndex = 14
        Me.Label25.Text = "Résistance thermique de la couverture des bassins (m².°C/W) :"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(19, 73)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(255, 16)
        Me.Label26.TabIndex = 13
        Me.Label26.Text = "Durée de couverture des bassins (h/jour) :"
        '
        'TextBoxPiscine_Profondeur
        '
        Me.TextBoxPiscine_Profondeur.Location = New System.Drawing.Point(493, 44)
        Me.TextBoxPiscine_Profondeur.Name = "TextBoxPiscine_Profondeur"
        Me.TextBoxPiscine_Profondeur.Size = New System.Drawing.Size(39, 22)
        Me.TextBoxPiscine_Profondeur.TabIndex = 12
        Me.TextBoxPiscine_Profondeur.Text = "1.5"
        '
        'TextBoxPiscine_Surface
        '
        Me.TextBoxPiscine_Surface.Location = New System.Drawing.Point(493, 18)
        Me.TextBoxPiscine_Surface.Name = "TextBoxPiscine_Surface"
        Me.TextBoxPiscine_Surface.Size = New System.Drawing.Size(39, 22)
        Me.TextBoxPiscine_Surface.TabIndex = 11
        Me.TextBoxPiscine_Surface.Text = "100"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(19, 47)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(236, 16)
        Me.Label23.TabIndex = 10
        Me.Label23.Text = "Profondeur moyenne des bassins (m) :"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(19, 21)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(161, 16)
        Me.Label24.TabIndex = 9
        Me.Label24.Text = "Surface des bassins (m²) :"
        '
        'GroupBoxDefPiscine
        '
        Me.GroupBoxDefPiscine.Controls.Add(Me.RadioButtonDef_Piscine1)
        Me.GroupBoxDefPiscine.Controls.Add(Me.RadioButtonDef_Piscine0)
        Me.GroupBoxDefPiscine.Location = New System.Drawing.Point(12, 23)
        Me.GroupBoxDefPiscine.Name = "GroupBoxDefPiscine"
        Me.GroupBoxDefPiscine.Size = New System.Drawing.Size(588, 76)
        Me.GroupBoxDefPiscine.TabIndex = 11
        Me.GroupBoxDefPiscine.TabStop = False
        Me.GroupBoxDefPiscine.Text = "Evaluation des besoins de la piscine :"
        '
        'RadioButtonDef_Piscine1
        '
        Me.RadioButtonDef_Piscine1.AutoSize = True
        Me.RadioButtonDef_Piscine1.Location = New System.Drawing.Point(6, 48)
        Me.RadioButtonDef_Piscine1.Name = "RadioButtonDef_Piscine1"
        Me.RadioButtonDef_Piscine1.Size = New System.Drawing.Size(495, 20)
        Me.RadioButtonDef_Piscine1.TabIndex = 17
        Me.RadioButtonDef_Piscine1.Text = "1 = Saisie mensuelle des besoins de réchauffage des bassins (fichier Besoins)"
        Me.RadioButtonDef_Piscine1.UseVisualStyleBackColor = True
        '
        'RadioButtonDef_Piscine0
        '
        Me.RadioButtonDef_Piscine0.AutoSize = True
        Me.RadioButtonDef_Piscine0.Checked = True
        Me.RadioButtonDef_Piscine0.Location = New System.Drawing.Point(5, 22)
        Me.RadioButtonDef_Piscine0.Name = "RadioButtonDef_Piscine0"
        Me.RadioButtonDef_Piscine0.Size = New System.Drawing.Size(453, 20)
        Me.RadioButtonDef_Piscine0.TabIndex = 16
        Me.RadioButtonDef_Piscine0.TabStop = True
        Me.RadioButtonDef_Piscine0.Text = "0 = Bilan simplifié des piscines à partir des caractéristiques des bassins"
        Me.RadioButtonDef_Piscine0.UseVisualStyleBackColor = True
        '
        'GroupBoxVarianteBouclage
        '
        Me.GroupBoxVarianteBouclage.Controls.Add(Me.GroupBoxDefinitionBouclage)
        Me.GroupBoxVarianteBouclage.Controls.Add(Me.RadioButtonVarianteBouclage3)
        Me.GroupBoxVarianteBouclage.Controls.Add(Me.RadioButtonVarianteBouclage2)
        Me.GroupBoxVarianteBouclage.Controls.Add(Me.RadioButtonVarianteBouclage1)
        Me.GroupBoxVarianteBouclage.Controls.Add(Me.RadioButtonVarianteBouclage0)
        Me.GroupBoxVarianteBouclage.Location = New System.Drawing.Point(1288, 13)
        Me.GroupBoxVarianteBouclage.Name = "GroupBoxVarianteBouclage"
        Me.GroupBoxVarianteBouclage.Size = New System.Drawing.Size(606, 346)
        Me.GroupBoxVarianteBouclage.TabIndex = 4
        Me.GroupBoxVarianteBouclage.TabStop = False
        Me.GroupBoxVarianteBouclage.Text = "Y a t-il un bouclage sanitaire ?"
        '
        'GroupBoxDefinitionBouclage
        '
        Me.GroupBoxDefinitionBouclage.Controls.Add(Me.TextBoxBouclage_KL)
        Me.GroupBoxDefinitionBouclage.Controls.Add(Me.Label22)
        Me.GroupBoxDefinitionBouclage.Controls.Add(Me.TextBoxBouclage_Long)
        Me.GroupBoxDefinitionBouclage.Controls.Add(Me.Label21)
        Me.GroupBoxDefinitionBouclage.Controls.Add(Me.TextBoxBouclage_DT)
        Me.GroupBoxDefinitionBouclage.Controls.Add(Me.Label20)
        Me.GroupBoxDefinitionBouclage.Controls.Add(Me.TextBoxBouclage_Debit)
        Me.GroupBoxDefinitionBouclage.Controls.Add(Me.Label19)
        Me.GroupBoxDefinitionBouclage.Controls.Add(Me.RadioButtonDef_Bouclage4)
        Me.GroupBoxDefinitionBouclage.Controls.Add(Me.RadioButtonDef_Bouclage3)
        Me.GroupBoxDefinitionBouclage.Controls.Add(Me.RadioButtonDef_Bouclage2)
        Me.GroupBoxDefinitionBouclage.Controls.Add(Me.RadioButtonDef_Bouclage1)
        Me.GroupBoxDefinitionBouclage.Controls.Add(Me.RadioButtonDef_Bouclage0)
        Me.GroupBoxDefinitionBouclage.Location = New System.Drawing.Point(6, 107)
        Me.GroupBoxDefinitionBouclage.Name = "GroupBoxDefinitionBouclage"
        Me.GroupBoxDefinitionBouclage.Size = New System.Drawing.Size(594, 231)
        Me.GroupBoxDefinitionBouclage.TabIndex = 4
        Me.GroupBoxDefinitionBouclage.TabStop = False
        Me.GroupBoxDefinitionBouclage.Text = "Définition du circuit de bouclage"
        '
        'TextBoxBouclage_KL
        '
        Me.TextBoxBouclage_KL.Location = New System.Drawing.Point(346, 118)
        Me.TextBoxBouclage_KL.Name = "TextBoxBouclage_KL"
        Me.TextBoxBouclage_KL.Size = New System.Drawing.Size(39, 22)
        Me.TextBoxBouclage_KL.TabIndex = 16
        Me.TextBoxBouclage_KL.Text = "0.2"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(25, 124)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(305, 16)
        Me.Label22.TabIndex = 15
        Me.Label22.Text = "Coefficient de pertes du circuit bouclage (W/m.°C) :"
        '
        'TextBoxBouclage_Long
        '
        Me.TextBoxBouclage_Long.Location = New System.Drawing.Point(346, 91)
        Me.TextBoxBouclage_Long.Name = "TextBoxBouclage_Long"
        Me.TextBoxBouclage_Long.Size = New System.Drawing.Size(39, 22)
        Me.TextBoxBouclage_Long.TabIndex = 14
        Me.TextBoxBouclage_Long.Text = "200"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(25, 97)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(225, 16)
        Me.Label21.TabIndex = 13
        Me.Label21.Text = "Longueur du circuit de bouclage (m) :"
        '
        'TextBoxBouclage_DT
        '
        Me.TextBoxBouclage_DT.Location = New System.Drawing.Point(535, 44)
        Me.TextBoxBouclage_DT.Name = "TextBoxBouclage_DT"
        Me.TextBoxBouclage_DT.Size = New System.Drawing.Size(39, 22)
        Me.TextBoxBouclage_DT.TabIndex = 12
        Me.TextBoxBouclage_DT.Text = "5"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(307, 48)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(224, 16)
        Me.Label20.TabIndex = 11
        Me.Label20.Text = "Delta Température Aller-Retour (°C) :"
        '
        'TextBoxBouclage_Debit
        '
        Me.TextBoxBouclage_Debit.Location = New System.Drawing.Point(180, 45)
        Me.TextBoxBouclage_Debit.Name = "TextBoxBouclage_Debit"
        Me.TextBoxBouclage_Debit.Size = New System.Drawing.Size(39, 22)
        Me.TextBoxBouclage_Debit.TabIndex = 10
        Me.TextBoxBouclage_Debit.Text = "100"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(25, 49)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(149, 16)
        Me.Label19.TabIndex = 9
        Me.Label19.Text = "Débit de bouclage (l/h) :"
        '
        'RadioButtonDef_Bouclage4
        '
        Me.RadioButtonDef_Bouclage4.AutoSize = True
        Me.RadioButtonDef_Bouclage4.Location = New System.Drawing.Point(6, 198)
        Me.RadioButtonDef_Bouclage4.Name = "RadioButtonDef_Bouclage4"
        Me.RadioButtonDef_Bouclage4.Size = New System.Drawing.Size(400, 20)
        Me.RadioButtonDef_Bouclage4.TabIndex = 8
        Me.RadioButtonDef_Bouclage4.Text = "4 = Modèle qualité bouclage médiocre (équivalent à 1.5 BECS)"
        Me.RadioButtonDef_Bouclage4.UseVisualStyleBackColor = True
        '
        'RadioButtonDef_Bouclage3
        '
        Me.RadioButtonDef_Bouclage3.AutoSize = True
        Me.RadioButtonDef_Bouclage3.Location = New System.Drawing.Point(6, 176)
        Me.RadioButtonDef_Bouclage3.Name = "RadioButtonDef_Bouclage3"
        Me.RadioButtonDef_Bouclage3.Size = New System.Drawing.Size(379, 20)
        Me.RadioButtonDef_Bouclage3.TabIndex = 7
        Me.RadioButtonDef_Bouclage3.Text = "3 = Modèle qualité bouclage moyenne (équivalent à BECS)"
        Me.RadioButtonDef_Bouclage3.UseVisualStyleBackColor = True
        '
        'RadioButtonDef_Bouclage2
        '
        Me.RadioButtonDef_Bouclage2.AutoSize = True
        Me.RadioButtonDef_Bouclage2.Location = New System.Drawing.Point(6, 154)
        Me.RadioButtonDef_Bouclage2.Name = "RadioButtonDef_Bouclage2"
        Me.RadioButtonDef_Bouclage2.Size = New System.Drawing.Size(381, 20)
        Me.RadioButtonDef_Bouclage2.TabIndex = 6
        Me.RadioButtonDef_Bouclage2.Text = "2 = Modèle qualité bouclage bonne (équivalent à 0.5 BECS)"
        Me.RadioButtonDef_Bouclage2.UseVisualStyleBackColor = True
        '
        'RadioButtonDef_Bouclage1
        '
        Me.RadioButtonDef_Bouclage1.AutoSize = True
        Me.RadioButtonDef_Bouclage1.Location = New System.Drawing.Point(6, 74)
        Me.RadioButtonDef_Bouclage1.Name = "RadioButtonDef_Bouclage1"
        Me.RadioButtonDef_Bouclage1.Size = New System.Drawing.Size(383, 20)
        Me.RadioButtonDef_Bouclage1.TabIndex = 5
        Me.RadioButtonDef_Bouclage1.Text = "1 = Modèle Longueur de boucle et coefficient de déperdition"
        Me.RadioButtonDef_Bouclage1.UseVisualStyleBackColor = True
        '
        'RadioButtonDef_Bouclage0
        '
        Me.RadioButtonDef_Bouclage0.AutoSize = True
        Me.RadioButtonDef_Bouclage0.Checked = True
        Me.RadioButtonDef_Bouclage0.Location = New System.Drawing.Point(6, 24)
        Me.RadioButtonDef_Bouclage0.Name = "RadioButtonDef_Bouclage0"
        Me.RadioButtonDef_Bouclage0.Size = New System.Drawing.Size(317, 20)
        Me.RadioButtonDef_Bouclage0.TabIndex = 4
        Me.RadioButtonDef_Bouclage0.TabStop = True
        Me.RadioButtonDef_Bouclage0.Text = "0 = Modèle Débit et Delta T aller retour-bouclage"
        Me.RadioButtonDef_Bouclage0.UseVisualStyleBackColor = True
        '
        'RadioButtonVarianteBouclage3
        '
        Me.RadioButtonVarianteBouclage3.AutoSize = True
        Me.RadioButtonVarianteBouclage3.Location = New System.Drawing.Point(6, 87)
        Me.RadioButtonVarianteBouclage3.Name = "RadioButtonVarianteBouclage3"
        Me.RadioButtonVarianteBouclage3.Size = New System.Drawing.Size(371, 20)
        Me.RadioButtonVarianteBouclage3.TabIndex = 3
        Me.RadioButtonVarianteBouclage3.Text = "3 = Bouclage sanitaire réchauffé par le solaire ou l'appoint"
        Me.RadioButtonVarianteBouclage3.UseVisualStyleBackColor = True
        '
        'RadioButtonVarianteBouclage2
        '
        Me.RadioButtonVarianteBouclage2.AutoSize = True
        Me.RadioButtonVarianteBouclage2.Location = New System.Drawing.Point(6, 65)
        Me.RadioButtonVarianteBouclage2.Name = "RadioButtonVarianteBouclage2"
        Me.RadioButtonVarianteBouclage2.Size = New System.Drawing.Size(295, 20)
        Me.RadioButtonVarianteBouclage2.TabIndex = 2
        Me.RadioButtonVarianteBouclage2.Text = "2 = Bouclage sanitaire réchauffé par l'appoint"
        Me.RadioButtonVarianteBouclage2.UseVisualStyleBackColor = True
        '
        'RadioButtonVarianteBouclage1
        '
        Me.RadioButtonVarianteBouclage1.AutoSize = True
        Me.RadioButtonVarianteBouclage1.Location = New System.Drawing.Point(6, 43)
        Me.RadioButtonVarianteBouclage1.Name = "RadioButtonVarianteBouclage1"
        Me.RadioButtonVarianteBouclage1.Size = New System.Drawing.Size(390, 20)
        Me.RadioButtonVarianteBouclage1.TabIndex = 1
        Me.RadioButtonVarianteBouclage1.Text = "1 = Bouclage sanitaire réchauffé par un réchauffeur de boucle"
        Me.RadioButtonVarianteBouclage1.UseVisualStyleBackColor = True
        '
        'RadioButtonVarianteBouclage0
        '
        Me.RadioButtonVarianteBouclage0.AutoSize = True
        Me.RadioButtonVarianteBouclage0.Checked = True
        Me.RadioButtonVarianteBouclage0.Location = New System.Drawing.Point(6, 21)
        Me.RadioButtonVarianteBouclage0.Name = "RadioButtonVarianteBouclage0"
        Me.RadioButtonVarianteBouclage0.Size = New System.Drawing.Size(205, 20)
        Me.RadioButtonVarianteBouclage0.TabIndex = 0
        Me.RadioButtonVarianteBouclage0.TabStop = True
        Me.RadioButtonVarianteBouclage0.Text = "0 = Pas de bouclage sanitaire"
        Me.RadioButtonVarianteBouclage0.UseVisualStyleBackColor = True
        '
        'GroupBoxCapteur
        '
        Me.GroupBoxCapteur.Controls.Add(Me.GroupBoxDefCapteurSaisieManuelle)
        Me.GroupBoxCapteur.Controls.Add(Me.TextBoxInclinaison)
        Me.GroupBoxCapteur.Controls.Add(Me.TextBoxAzimuth)
        Me.GroupBoxCapteur.Controls.Add(Me.TextBoxNbCapteur)
        Me.GroupBoxCapteur.Controls.Add(Me.Label3)
        Me.GroupBoxCapteur.Controls.Add(Me.Label2)
        Me.GroupBoxCapteur.Controls.Add(Me.Label1)
        Me.GroupBoxCapteur.Controls.Add(Me.RadioButtonDef_Capteur1)
        Me.GroupBoxCapteur.Controls.Add(Me.RadioButtonDef_Capteur0)
        Me.GroupBoxCapteur.Location = New System.Drawing.Point(712, 12)
        Me.GroupBoxCapteur.Name = "GroupBoxCapteur"
        Me.GroupBoxCapteur.Size = New System.Drawing.Size(570, 284)
        Me.GroupBoxCapteur.TabIndex = 5
        Me.GroupBoxCapteur.TabStop = False
        Me.GroupBoxCapteur.Text = "Champ de capteur :"
        '
        'GroupBoxDefCapteurSaisieManuelle
        '
        Me.GroupBoxDefCapteurSaisieManuelle.Controls.Add(Me.TextBoxCoef_a2)
        Me.GroupBoxDefCapteurSaisieManuelle.Controls.Add(Me.Label7)
        Me.GroupBoxDefCapteurSaisieManuelle.Controls.Add(Me.TextBoxCoef_a1)
        Me.GroupBoxDefCapteurSaisieManuelle.Controls.Add(Me.Label6)
        Me.GroupBoxDefCapteurSaisieManuelle.Controls.Add(Me.TextBoxCoef_eta0)
        Me.GroupBoxDefCapteurSaisieManuelle.Controls.Add(Me.Label5)
        Me.GroupBoxDefCapteurSaisieManuelle.Controls.Add(Me.TextBoxScapt_Uni)
        Me.GroupBoxDefCapteurSaisieManuelle.Controls.Add(Me.Label4)
        Me.GroupBoxDefCapteurSaisieManuelle.Location = New System.Drawing.Point(6, 133)
        Me.GroupBoxDefCapteurSaisieManuelle.Name = "GroupBoxDefCapteurSaisieManuelle"
        Me.GroupBoxDefCapteurSaisieManuelle.Size = New System.Drawing.Size(558, 140)
        Me.GroupBoxDefCapteurSaisieManuelle.TabIndex = 10
        Me.GroupBoxDefCapteurSaisieManuelle.TabStop = False
        Me.GroupBoxDefCapteurSaisieManuelle.Text = "Saisie manuelle des caractéristiques du capteur :"
        '
        'TextBoxCoef_a2
        '
        Me.TextBoxCoef_a2.Location = New System.Drawing.Point(506, 110)
        Me.TextBoxCoef_a2.Name = "TextBoxCoef_a2"
        Me.TextBoxCoef_a2.Size = New System.Drawing.Size(39, 22)
        Me.TextBoxCoef_a2.TabIndex = 15
        Me.TextBoxCoef_a2.Text = "0.015"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(32, 113)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(442, 16)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "a2 - effet de la température sur le coefficient de perte thermique (W/m².K²) :"
        '
        'TextBoxCoef_a1
        '
        Me.TextBoxCoef_a1.Location = New System.Drawing.Point(506, 80)
        Me.TextBoxCoef_a1.Name = "TextBoxCoef_a1"
        Me.TextBoxCoef_a1.Size = New System.Drawing.Size(39, 22)
        Me.TextBoxCoef_a1.TabIndex = 13
        Me.TextBoxCoef_a1.Text = "3.5"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(32, 83)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(281, 16)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "a1 - coefficient de pertes thermiques (W/m².K) :"
        '
        'TextBoxCoef_eta0
        '
        Me.TextBoxCoef_eta0.Location = New System.Drawing.Point(506, 50)
        Me.TextBoxCoef_eta0.Name = "TextBoxCoef_eta0"
        Me.TextBoxCoef_eta0.Size = New System.Drawing.Size(39, 22)
        Me.TextBoxCoef_eta0.TabIndex = 11
        Me.TextBoxCoef_eta0.Text = "0.8"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(32, 53)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(158, 16)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Eta0 - coefficient optique :"
        '
        'TextBoxScapt_Uni
        '
        Me.TextBoxScapt_Uni.Location = New System.Drawing.Point(506, 20)
        Me.TextBoxScapt_Uni.Name = "TextBoxScapt_Uni"
        Me.TextBoxScapt_Uni.Size = New System.Drawing.Size(39, 22)
        Me.TextBoxScapt_Uni.TabIndex = 9
        Me.TextBoxScapt_Uni.Text = "2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(32, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(207, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Surface unitaire d'un capteur (m²) :"
        '
        'TextBoxInclinaison
        '
        Me.TextBoxInclinaison.Location = New System.Drawing.Point(512, 105)
        Me.TextBoxInclinaison.Name = "TextBoxInclinaison"
        Me.TextBoxInclinaison.Size = New System.Drawing.Size(39, 22)
        Me.TextBoxInclinaison.TabIndex = 9
        Me.TextBoxInclinaison.Text = "45"
        '
        'TextBoxAzimuth
        '
        Me.TextBoxAzimuth.Location = New System.Drawing.Point(512, 77)
        Me.TextBoxAzimuth.Name = "TextBoxAzimuth"
        Me.TextBoxAzimuth.Size = New System.Drawing.Size(39, 22)
        Me.TextBoxAzimuth.TabIndex = 8
        Me.TextBoxAzimuth.Text = "0"
        '
        'TextBoxNbCapteur
        '
        Me.TextBoxNbCapteur.Location = New System.Drawing.Point(512, 49)
        Me.TextBoxNbCapteur.Name = "TextBoxNbCapteur"
        Me.TextBoxNbCapteur.Size = New System.Drawing.Size(39, 22)
        Me.TextBoxNbCapteur.TabIndex = 7
        Me.TextBoxNbCapteur.Text = "10"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(38, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(322, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Inclinaison des capteurs (0°=Horizontal; 90°=Vertical) :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(38, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(261, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Azimuth des capteurs (0°=Sud; 180°=Nord) :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(38, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(251, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Nombre total de capteurs mis en oeuvre :"
        '
        'RadioButtonDef_Capteur1
        '
        Me.RadioButtonDef_Capteur1.AutoSize = True
        Me.RadioButtonDef_Capteur1.Location = New System.Drawing.Point(378, 21)
        Me.RadioButtonDef_Capteur1.Name = "RadioButtonDef_Capteur1"
        Me.RadioButtonDef_Capteur1.Size = New System.Drawing.Size(144, 20)
        Me.RadioButtonDef_Capteur1.TabIndex = 3
        Me.RadioButtonDef_Capteur1.Text = "1 = Saisie manuelle"
        Me.RadioButtonDef_Capteur1.UseVisualStyleBackColor = True
        '
        'RadioButtonDef_Capteur0
        '
        Me.RadioButtonDef_Capteur0.AutoSize = True
        Me.RadioButtonDef_Capteur0.Checked = True
        Me.RadioButtonDef_Capteur0.Location = New System.Drawing.Point(16, 21)
        Me.RadioButtonDef_Capteur0.Name = "RadioButtonDef_Capteur0"
        Me.RadioButtonDef_Capteur0.Size = New System.Drawing.Size(339, 20)
        Me.RadioButtonDef_Capteur0.TabIndex = 2
        Me.RadioButtonDef_Capteur0.TabStop = True
        Me.RadioButtonDef_Capteur0.Text = "0 = Base de données (selon norme NF EN ISO 9806)"
        Me.RadioButtonDef_Capteur0.UseVisualStyleBackColor = True
        '
        'GroupBoxBallonStockage
        '
        Me.GroupBoxBallonStockage.Controls.Add(Me.GroupBoxIsolationBallon)
        Me.GroupBoxBallonStockage.Controls.Add(Me.GroupBoxSituationBallon)
        Me.GroupBoxBallonStockage.Controls.Add(Me.TextBoxStock_VolUni)
        Me.GroupBoxBallonStockage.Controls.Add(Me.TextBoxNbBallon)
        Me.GroupBoxBallonStockage.Controls.Add(Me.Label13)
        Me.GroupBoxBallonStockage.Controls.Add(Me.Label14)
        Me.GroupBoxBallonStockage.Location = New System.Drawing.Point(712, 427)
        Me.GroupBoxBallonStockage.Name = "GroupBoxBallonStockage"
        Me.GroupBoxBallonStockage.Size = New System.Drawing.Size(570, 242)
        Me.GroupBoxBallonStockage.TabIndex = 11
        Me.GroupBoxBallonStockage.TabStop = False
        Me.GroupBoxBallonStockage.Text = "Ballons de stockage :"
        '
        'GroupBoxIsolationBallon
        '
        Me.GroupBoxIsolationBallon.Controls.Add(Me.RadioButtonStock_NatureIsol1)
        Me.GroupBoxIsolationBallon.Controls.Add(Me.RadioButtonStock_NatureIsol0)
        Me.GroupBoxIsolationBallon.Controls.Add(Me.TextBoxStock_EpIsol)
        Me.GroupBoxIsolationBallon.Controls.Add(Me.Label12)
        Me.GroupBoxIsolationBallon.Location = New System.Drawing.Point(6, 75)
        Me.GroupBoxIsolationBallon.Name = "GroupBoxIsolationBallon"
        Me.GroupBoxIsolationBallon.Size = New System.Drawing.Size(558, 72)
        Me.GroupBoxIsolationBallon.TabIndex = 11
        Me.GroupBoxIsolationBallon.TabStop = False
        Me.GroupBoxIsolationBallon.Text = "Isolation du ballon"
        '
        'RadioButtonStock_NatureIsol1
        '
        Me.RadioButtonStock_NatureIsol1.AutoSize = True
        Me.RadioButtonStock_NatureIsol1.Location = New System.Drawing.Point(262, 43)
        Me.RadioButtonStock_NatureIsol1.Name = "RadioButtonStock_NatureIsol1"
        Me.RadioButtonStock_NatureIsol1.Size = New System.Drawing.Size(293, 20)
        Me.RadioButtonStock_NatureIsol1.TabIndex = 13
        Me.RadioButtonStock_NatureIsol1.Text = "Mousse polyuréthane (lambda = 0.03 W/m.K)"
        Me.RadioButtonStock_NatureIsol1.UseVisualStyleBackColor = True
        '
        'RadioButtonStock_NatureIsol0
        '
        Me.RadioButtonStock_NatureIsol0.AutoSize = True
        Me.RadioButtonStock_NatureIsol0.Checked = True
        Me.RadioButtonStock_NatureIsol0.Location = New System.Drawing.Point(6, 42)
        Me.RadioButtonStock_NatureIsol0.Name = "RadioButtonStock_NatureIsol0"
        Me.RadioButtonStock_NatureIsol0.Size = New System.Drawing.Size(252, 20)
        Me.RadioButtonStock_NatureIsol0.TabIndex = 12
        Me.RadioButtonStock_NatureIsol0.TabStop = True
        Me.RadioButtonStock_NatureIsol0.Text = "Laine minérale (lambda = 0.04 W/m.K)"
        Me.RadioButtonStock_NatureIsol0.UseVisualStyleBackColor = True
        '
        'TextBoxStock_EpIsol
        '
        Me.TextBoxStock_EpIsol.Location = New System.Drawing.Point(469, 14)
        Me.TextBoxStock_EpIsol.Name = "TextBoxStock_EpIsol"
        Me.TextBoxStock_EpIsol.Size = New System.Drawing.Size(39, 22)
        Me.TextBoxStock_EpIsol.TabIndex = 11
        Me.TextBoxStock_EpIsol.Text = "100"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(14, 21)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(174, 16)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Epaisseur de l'isolant (mm) :"
        '
        'GroupBoxSituationBallon
        '
        Me.GroupBoxSituationBallon.Controls.Add(Me.RadioButtonStock_Situation1)
        Me.GroupBoxSituationBallon.Controls.Add(Me.RadioButtonStock_Situation0)
        Me.GroupBoxSituationBallon.Controls.Add(Me.TextBoxStock_Tenv)
        Me.GroupBoxSituationBallon.Controls.Add(Me.Label8)
        Me.GroupBoxSituationBallon.Location = New System.Drawing.Point(6, 161)
        Me.GroupBoxSituationBallon.Name = "GroupBoxSituationBallon"
        Me.GroupBoxSituationBallon.Size = New System.Drawing.Size(558, 72)
        Me.GroupBoxSituationBallon.TabIndex = 10
        Me.GroupBoxSituationBallon.TabStop = False
        Me.GroupBoxSituationBallon.Text = "Emplacement des ballons de stockage :"
        '
        'RadioButtonStock_Situation1
        '
        Me.RadioButtonStock_Situation1.AutoSize = True
        Me.RadioButtonStock_Situation1.Location = New System.Drawing.Point(442, 23)
        Me.RadioButtonStock_Situation1.Name = "RadioButtonStock_Situation1"
        Me.RadioButtonStock_Situation1.Size = New System.Drawing.Size(100, 20)
        Me.RadioButtonStock_Situation1.TabIndex = 17
        Me.RadioButtonStock_Situation1.Text = "1 = Extérieur"
        Me.RadioButtonStock_Situation1.UseVisualStyleBackColor = True
        '
        'RadioButtonStock_Situation0
        '
        Me.RadioButtonStock_Situation0.AutoSize = True
        Me.RadioButtonStock_Situation0.Checked = True
        Me.RadioButtonStock_Situation0.Location = New System.Drawing.Point(5, 22)
        Me.RadioButtonStock_Situation0.Name = "RadioButtonStock_Situation0"
        Me.RadioButtonStock_Situation0.Size = New System.Drawing.Size(95, 20)
        Me.RadioButtonStock_Situation0.TabIndex = 16
        Me.RadioButtonStock_Situation0.TabStop = True
        Me.RadioButtonStock_Situation0.Text = "0 = Intérieur"
        Me.RadioButtonStock_Situation0.UseVisualStyleBackColor = True
        '
        'TextBoxStock_Tenv
        '
        Me.TextBoxStock_Tenv.Location = New System.Drawing.Point(193, 42)
        Me.TextBoxStock_Tenv.Name = "TextBoxStock_Tenv"
        Me.TextBoxStock_Tenv.Size = New System.Drawing.Size(39, 22)
        Me.TextBoxStock_Tenv.TabIndex = 15
        Me.TextBoxStock_Tenv.Text = "18"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(24, 45)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(165, 16)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Température du local (°C) :"
        '
        'TextBoxStock_VolUni
        '
        Me.TextBoxStock_VolUni.Location = New System.Drawing.Point(512, 46)
        Me.TextBoxStock_VolUni.Name = "TextBoxStock_VolUni"
        Me.TextBoxStock_VolUni.Size = New System.Drawing.Size(39, 22)
        Me.TextBoxStock_VolUni.TabIndex = 8
        Me.TextBoxStock_VolUni.Text = "1000"
        '
        'TextBoxNbBallon
        '
        Me.TextBoxNbBallon.Location = New System.Drawing.Point(512, 18)
        Me.TextBoxNbBallon.Name = "TextBoxNbBallon"
        Me.TextBoxNbBallon.Size = New System.Drawing.Size(39, 22)
        Me.TextBoxNbBallon.TabIndex = 7
        Me.TextBoxNbBallon.Text = "1"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(38, 50)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(280, 16)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "Volume unitaire du ballon de stockage (litres) :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(38, 21)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(293, 16)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "Nombre de ballons de stockage mis en oeuvre :"
        '
        'GroupBoxCircuitPrimaire
        '
        Me.GroupBoxCircuitPrimaire.Controls.Add(Me.TextBoxPrimaire_KL)
        Me.GroupBoxCircuitPrimaire.Controls.Add(Me.Label10)
        Me.GroupBoxCircuitPrimaire.Controls.Add(Me.RadioButtonDefPrimaire1)
        Me.GroupBoxCircuitPrimaire.Controls.Add(Me.RadioButtonDefPrimaire0)
        Me.GroupBoxCircuitPrimaire.Controls.Add(Me.TextBoxPrimaireLong)
        Me.GroupBoxCircuitPrimaire.Controls.Add(Me.Label15)
        Me.GroupBoxCircuitPrimaire.Location = New System.Drawing.Point(712, 302)
        Me.GroupBoxCircuitPrimaire.Name = "GroupBoxCircuitPrimaire"
        Me.GroupBoxCircuitPrimaire.Size = New System.Drawing.Size(570, 115)
        Me.GroupBoxCircuitPrimaire.TabIndex = 12
        Me.GroupBoxCircuitPrimaire.TabStop = False
        Me.GroupBoxCircuitPrimaire.Text = "Circuit Primaire :"
        '
        'TextBoxPrimaire_KL
        '
        Me.TextBoxPrimaire_KL.Location = New System.Drawing.Point(513, 76)
        Me.TextBoxPrimaire_KL.Name = "TextBoxPrimaire_KL"
        Me.TextBoxPrimaire_KL.Size = New System.Drawing.Size(39, 22)
        Me.TextBoxPrimaire_KL.TabIndex = 15
        Me.TextBoxPrimaire_KL.Text = "0.2"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(158, 80)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(354, 16)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "Coefficient de pertes linéiques du circuit primaire (W/°C.m) :"
        '
        'RadioButtonDefPrimaire1
        '
        Me.RadioButtonDefPrimaire1.AutoSize = True
        Me.RadioButtonDefPrimaire1.Location = New System.Drawing.Point(383, 21)
        Me.RadioButtonDefPrimaire1.Name = "RadioButtonDefPrimaire1"
        Me.RadioButtonDefPrimaire1.Size = New System.Drawing.Size(144, 20)
        Me.RadioButtonDefPrimaire1.TabIndex = 13
        Me.RadioButtonDefPrimaire1.Text = "1 = Saisie manuelle"
        Me.RadioButtonDefPrimaire1.UseVisualStyleBackColor = True
        '
        'RadioButtonDefPrimaire0
        '
        Me.RadioButtonDefPrimaire0.AutoSize = True
        Me.RadioButtonDefPrimaire0.Checked = True
        Me.RadioButtonDefPrimaire0.Location = New System.Drawing.Point(21, 21)
        Me.RadioButtonDefPrimaire0.Name = "RadioButtonDefPrimaire0"
        Me.RadioButtonDefPrimaire0.Size = New System.Drawing.Size(162, 20)
        Me.RadioButtonDefPrimaire0.TabIndex = 12
        Me.RadioButtonDefPrimaire0.TabStop = True
        Me.RadioButtonDefPrimaire0.Text = "0 = Calcul automatique"
        Me.RadioButtonDefPrimaire0.UseVisualStyleBackColor = True
        '
        'TextBoxPrimaireLong
        '
        Me.TextBoxPrimaireLong.Location = New System.Drawing.Point(512, 46)
        Me.TextBoxPrimaireLong.Name = "TextBoxPrimaireLong"
        Me.TextBoxPrimaireLong.Size = New System.Drawing.Size(39, 22)
        Me.TextBoxPrimaireLong.TabIndex = 8
        Me.TextBoxPrimaireLong.Text = "50"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(309, 50)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(198, 16)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "Longueur du circuit primaire (m) :"
        '
        'TextBoxPiscine_TempInt
        '
        Me.TextBoxPiscine_TempInt.Location = New System.Drawing.Point(487, 19)
        Me.TextBoxPiscine_TempInt.Name = "TextBoxPiscine_TempInt"
        Me.TextBoxPiscine_TempInt.Size = New System.Drawing.Size(39, 22)
        Me.TextBoxPiscine_TempInt.TabIndex = 18
        Me.TextBoxPiscine_TempInt.Text = "27"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(13, 22)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(307, 16)
        Me.Label28.TabIndex = 17
        Me.Label28.Text = "Température de l’environnement des bassins (°C) :"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton1)
        Me.GroupBox2.Controls.Add(Me.RadioButton2)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 122)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(576, 53)
        Me.GroupBox2.TabIndex = 21
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Exposition au vent des bassins extérieurs :"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(308, 21)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(165, 20)
        Me.RadioButton1.TabIndex = 19
        Me.RadioButton1.Text = "1 = Site exposé au vent"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Location = New System.Drawing.Point(20, 21)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(167, 20)
        Me.RadioButton2.TabIndex = 18
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "0 = Site protégé du vent"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'GroupBoxEchangeurPiscine
        '
        Me.GroupBoxEchangeurPiscine.Controls.Add(Me.TextBoxPiscine_PuissEchSpe)
        Me.GroupBoxEchangeurPiscine.Controls.Add(Me.Label29)
        Me.GroupBoxEchangeurPiscine.Controls.Add(Me.GroupBox4)
        Me.GroupBoxEchangeurPiscine.Controls.Add(Me.RadioButtonPiscine_Echangeur1)
        Me.GroupBoxEchangeurPiscine.Controls.Add(Me.RadioButtonPiscine_Echangeur0)
        Me.GroupBoxEchangeurPiscine.Location = New System.Drawing.Point(12, 105)
        Me.GroupBoxEchangeurPiscine.Name = "GroupBoxEchangeurPiscine"
        Me.GroupBoxEchangeurPiscine.Size = New System.Drawing.Size(588, 108)
        Me.GroupBoxEchangeurPiscine.TabIndex = 22
        Me.GroupBoxEchangeurPiscine.TabStop = False
        Me.GroupBoxEchangeurPiscine.Text = "Présence d'un échangeur entre capteur solaire et bassins :"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RadioButton3)
        Me.GroupBox4.Controls.Add(Me.RadioButton4)
        Me.GroupBox4.Location = New System.Drawing.Point(4, 122)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(576, 53)
        Me.GroupBox4.TabIndex = 21
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Exposition au vent des bassins extérieurs :"
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(308, 21)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(165, 20)
        Me.RadioButton3.TabIndex = 19
        Me.RadioButton3.Text = "1 = Site exposé au vent"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Checked = True
        Me.RadioButton4.Location = New System.Drawing.Point(20, 21)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(167, 20)
        Me.RadioButton4.TabIndex = 18
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "0 = Site protégé du vent"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButtonPiscine_Echangeur1
        '
        Me.RadioButtonPiscine_Echangeur1.AutoSize = True
        Me.RadioButtonPiscine_Echangeur1.Location = New System.Drawing.Point(6, 48)
        Me.RadioButtonPiscine_Echangeur1.Name = "RadioButtonPiscine_Echangeur1"
        Me.RadioButtonPiscine_Echangeur1.Size = New System.Drawing.Size(179, 20)
        Me.RadioButtonPiscine_Echangeur1.TabIndex = 19
        Me.RadioButtonPiscine_Echangeur1.Text = "1 = Echangeur de chaleur"
        Me.RadioButtonPiscine_Echangeur1.UseVisualStyleBackColor = True
        '
        'RadioButtonPiscine_Echangeur0
        '
        Me.RadioButtonPiscine_Echangeur0.AutoSize = True
        Me.RadioButtonPiscine_Echangeur0.Checked = True
        Me.RadioButtonPiscine_Echangeur0.Location = New System.Drawing.Point(6, 22)
        Me.RadioButtonPiscine_Echangeur0.Name = "RadioButtonPiscine_Echangeur0"
        Me.RadioButtonPiscine_Echangeur0.Size = New System.Drawing.Size(490, 20)
        Me.RadioButtonPiscine_Echangeur0.TabIndex = 18
        Me.RadioButtonPiscine_Echangeur0.TabStop = True
        Me.RadioButtonPiscine_Echangeur0.Text = "0 = Pas d’échangeur – l’eau des bassins circule directement dans les capteurs"
        Me.RadioButtonPiscine_Echangeur0.UseVisualStyleBackColor = True
        '
        'TextBoxPiscine_PuissEchSpe
        '
        Me.TextBoxPiscine_PuissEchSpe.Location = New System.Drawing.Point(454, 72)
        Me.TextBoxPiscine_PuissEchSpe.Name = "TextBoxPiscine_PuissEchSpe"
        Me.TextBoxPiscine_PuissEchSpe.Size = New System.Drawing.Size(39, 22)
        Me.TextBoxPiscine_PuissEchSpe.TabIndex = 23
        Me.TextBoxPiscine_PuissEchSpe.Text = "100"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(120, 69)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(318, 33)
        Me.Label29.TabIndex = 22
        Me.Label29.Text = "Puissance spécifique de l’échangeur circuit capteurs et circuit piscine (W/°C par " &
    "m²de capteur) :"
        '
        'AideSaisieInstallation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1924, 917)
        Me.Controls.Add(Me.GroupBoxCircuitPrimaire)
        Me.Controls.Add(Me.GroupBoxBallonStockage)
        Me.Controls.Add(Me.GroupBoxCapteur)
        Me.Controls.Add(Me.GroupBoxVarianteBouclage)
        Me.Controls.Add(Me.GroupBoxDefinitionPiscine)
        Me.Controls.Add(Me.GroupBoxDefinitionECS)
        Me.Controls.Add(Me.GroupBoxVariantePiscine)
        Me.Controls.Add(Me.FermeEnregistre)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AideSaisieInstallation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Aide à la Saisie d'une Installation"
        Me.GroupBoxVariantePiscine.ResumeLayout(False)
        Me.GroupBoxVariantePiscine.PerformLayout()
        Me.GroupBoxDefinitionECS.ResumeLayout(False)
        Me.GroupBoxEchangeurPrimaire.ResumeLayout(False)
        Me.GroupBoxEchangeurPrimaire.PerformLayout()
        Me.GroupBoxDefEch.ResumeLayout(False)
        Me.GroupBoxDefEch.PerformLayout()
        Me.GroupBoxVarianteStockageET.ResumeLayout(False)
        Me.GroupBoxVarianteStockageET.PerformLayout()
        Me.GroupBoxECSExterne.ResumeLayout(False)
        Me.GroupBoxDefET_Circuit.ResumeLayout(False)
        Me.GroupBoxDefET_Circuit.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBoxECSImmerge.ResumeLayout(False)
        Me.GroupBoxECSImmerge.PerformLayout()
        Me.GroupBoxVarianteStockage.ResumeLayout(False)
        Me.GroupBoxVarianteStockage.PerformLayout()
        Me.GroupBoxDefinitionPiscine.ResumeLayout(False)
        Me.GroupBoxDef_Piscine0.ResumeLayout(False)
        Me.GroupBoxDef_Piscine0.PerformLayout()
        Me.GroupBoxBassinInterieur.ResumeLayout(False)
        Me.GroupBoxBassinInterieur.PerformLayout()
        Me.GroupBoxBassinExterieur.ResumeLayout(False)
        Me.GroupBoxBassinExterieur.PerformLayout()
        Me.GroupBoxSituationBassins.ResumeLayout(False)
        Me.GroupBoxSituationBassins.PerformLayout()
        Me.GroupBoxDefPiscine.ResumeLayout(False)
        Me.GroupBoxDefPiscine.PerformLayout()
        Me.GroupBoxVarianteBouclage.ResumeLayout(False)
        Me.GroupBoxVarianteBouclage.PerformLayout()
        Me.GroupBoxDefinitionBouclage.ResumeLayout(False)
        Me.GroupBoxDefinitionBouclage.PerformLayout()
        Me.GroupBoxCapteur.ResumeLayout(False)
        Me.GroupBoxCapteur.PerformLayout()
        Me.GroupBoxDefCapteurSaisieManuelle.ResumeLayout(False)
        Me.GroupBoxDefCapteurSaisieManuelle.PerformLayout()
        Me.GroupBoxBallonStockage.ResumeLayout(False)
        Me.GroupBoxBallonStockage.PerformLayout()
        Me.GroupBoxIsolationBallon.ResumeLayout(False)
        Me.GroupBoxIsolationBallon.PerformLayout()
        Me.GroupBoxSituationBallon.ResumeLayout(False)
        Me.GroupBoxSituationBallon.PerformLayout()
        Me.GroupBoxCircuitPrimaire.ResumeLayout(False)
        Me.GroupBoxCircuitPrimaire.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBoxEchangeurPiscine.ResumeLayout(False)
        Me.GroupBoxEchangeurPiscine.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
