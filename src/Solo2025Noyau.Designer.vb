Partial Class Solo2025Noyau
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Solo2025Noyau))
        Me.LectureFichierInstallation = New System.Windows.Forms.Button()
        Me.DataGridAffichage = New System.Windows.Forms.DataGridView()
        Me.Mois = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Texte = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GHor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GCap = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tefr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cori = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bcap = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Kcap = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Eta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bpi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BRe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bbo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ESUS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FSAV_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.F2_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pro1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pro50 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pro75 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBoxInstallation = New System.Windows.Forms.GroupBox()
        Me.PriseEnCompteModification = New System.Windows.Forms.Button()
        Me.TextBoxFichierInstallation = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog_FichierInstallation = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBoxMeteo = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LabelLongitude = New System.Windows.Forms.Label()
        Me.LabelLatitude = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LectureFichierMeteo = New System.Windows.Forms.Button()
        Me.OpenFileDialog_FichierMeteo = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBoxBesoins = New System.Windows.Forms.GroupBox()
        Me.PriseEncompteModificationBesoins = New System.Windows.Forms.Button()
        Me.DataGridBesoins = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LectureFichierBesoins = New System.Windows.Forms.Button()
        Me.OpenFileDialog_FichierBesoins = New System.Windows.Forms.OpenFileDialog()
        Me.CalculPrincipal = New System.Windows.Forms.Button()
        Me.TextBoxData = New System.Windows.Forms.TextBox()
        Me.LabelVersion = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CalculTEFMarseille = New System.Windows.Forms.CheckBox()
        Me.CalculTEFNantes = New System.Windows.Forms.CheckBox()
        Me.CalculTEFLille = New System.Windows.Forms.CheckBox()
        Me.CalculKTTRNSYS = New System.Windows.Forms.CheckBox()
        Me.LabelSurfaceUnit = New System.Windows.Forms.Label()
        Me.LabelKeymarkCapteur = New System.Windows.Forms.Label()
        Me.LabelTypeCapteur = New System.Windows.Forms.Label()
        Me.LabelModeleCapteur = New System.Windows.Forms.Label()
        Me.LabelMarqueCapteur = New System.Windows.Forms.Label()
        Me.LabelCapteur = New System.Windows.Forms.Label()
        Me.SelectionCapteur = New System.Windows.Forms.Button()
        Me.OpenFileDialog_FichierCapteur = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog_FichierInstallation = New System.Windows.Forms.SaveFileDialog()
        Me.SaveFileDialog_FichierBesoins = New System.Windows.Forms.SaveFileDialog()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.AideSaisie = New System.Windows.Forms.Button()
        CType(Me.DataGridAffichage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxInstallation.SuspendLayout()
        Me.GroupBoxMeteo.SuspendLayout()
        Me.GroupBoxBesoins.SuspendLayout()
        CType(Me.DataGridBesoins, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LectureFichierInstallation
        '
        Me.LectureFichierInstallation.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LectureFichierInstallation.Location = New System.Drawing.Point(8, 23)
        Me.LectureFichierInstallation.Margin = New System.Windows.Forms.Padding(4)
        Me.LectureFichierInstallation.Name = "LectureFichierInstallation"
        Me.LectureFichierInstallation.Size = New System.Drawing.Size(411, 28)
        Me.LectureFichierInstallation.TabIndex = 0
        Me.LectureFichierInstallation.Text = "1. Lecture FichierInstallation (*.inst)"
        Me.LectureFichierInstallation.UseVisualStyleBackColor = False
        '
        'DataGridAffichage
        '
        Me.DataGridAffichage.AllowUserToAddRows = False
        Me.DataGridAffichage.AllowUserToDeleteRows = False
        Me.DataGridAffichage.AllowUserToResizeColumns = False
        Me.DataGridAffichage.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridAffichage.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Mois, Me.Texte, Me.GHor, Me.GCap, Me.Tefr, Me.Cori, Me.Bcap, Me.Kcap, Me.Eta, Me.Bec, Me.Bpi, Me.BRe, Me.Bbo, Me.ESUS, Me.FSAV_, Me.F2_, Me.Pro1, Me.Pro50, Me.Pro75})
        Me.DataGridAffichage.Location = New System.Drawing.Point(526, 512)
        Me.DataGridAffichage.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridAffichage.Name = "DataGridAffichage"
        Me.DataGridAffichage.RowHeadersWidth = 10
        Me.DataGridAffichage.Size = New System.Drawing.Size(1482, 397)
        Me.DataGridAffichage.TabIndex = 5
        '
        'Mois
        '
        Me.Mois.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Mois.DefaultCellStyle = DataGridViewCellStyle1
        Me.Mois.HeaderText = "Mois"
        Me.Mois.MinimumWidth = 6
        Me.Mois.Name = "Mois"
        Me.Mois.Width = 30
        '
        'Texte
        '
        Me.Texte.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Texte.DefaultCellStyle = DataGridViewCellStyle2
        Me.Texte.HeaderText = "Text"
        Me.Texte.MinimumWidth = 6
        Me.Texte.Name = "Texte"
        Me.Texte.Width = 45
        '
        'GHor
        '
        Me.GHor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GHor.DefaultCellStyle = DataGridViewCellStyle3
        Me.GHor.HeaderText = "GHori"
        Me.GHor.MinimumWidth = 6
        Me.GHor.Name = "GHor"
        Me.GHor.Width = 50
        '
        'GCap
        '
        Me.GCap.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GCap.DefaultCellStyle = DataGridViewCellStyle4
        Me.GCap.HeaderText = "GCapt"
        Me.GCap.MinimumWidth = 6
        Me.GCap.Name = "GCap"
        Me.GCap.Width = 50
        '
        'Tefr
        '
        Me.Tefr.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Tefr.DefaultCellStyle = DataGridViewCellStyle5
        Me.Tefr.HeaderText = "TEF"
        Me.Tefr.MinimumWidth = 6
        Me.Tefr.Name = "Tefr"
        Me.Tefr.Width = 50
        '
        'Cori
        '
        Me.Cori.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Cori.DefaultCellStyle = DataGridViewCellStyle6
        Me.Cori.HeaderText = "CorInci"
        Me.Cori.MinimumWidth = 6
        Me.Cori.Name = "Cori"
        Me.Cori.Width = 50
        '
        'Bcap
        '
        Me.Bcap.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Bcap.DefaultCellStyle = DataGridViewCellStyle7
        Me.Bcap.HeaderText = "Bcapt"
        Me.Bcap.MinimumWidth = 6
        Me.Bcap.Name = "Bcap"
        Me.Bcap.Width = 45
        '
        'Kcap
        '
        Me.Kcap.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Kcap.DefaultCellStyle = DataGridViewCellStyle8
        Me.Kcap.HeaderText = "Kcapt"
        Me.Kcap.MinimumWidth = 6
        Me.Kcap.Name = "Kcap"
        Me.Kcap.Width = 45
        '
        'Eta
        '
        Me.Eta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Eta.DefaultCellStyle = DataGridViewCellStyle9
        Me.Eta.HeaderText = "Etap"
        Me.Eta.MinimumWidth = 6
        Me.Eta.Name = "Eta"
        Me.Eta.Width = 50
        '
        'Bec
        '
        Me.Bec.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Bec.DefaultCellStyle = DataGridViewCellStyle10
        Me.Bec.HeaderText = "Becs"
        Me.Bec.MinimumWidth = 6
        Me.Bec.Name = "Bec"
        Me.Bec.Width = 65
        '
        'Bpi
        '
        Me.Bpi.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Bpi.DefaultCellStyle = DataGridViewCellStyle11
        Me.Bpi.HeaderText = "BPisc"
        Me.Bpi.MinimumWidth = 6
        Me.Bpi.Name = "Bpi"
        Me.Bpi.Width = 65
        '
        'BRe
        '
        Me.BRe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.BRe.DefaultCellStyle = DataGridViewCellStyle12
        Me.BRe.HeaderText = "BRenP"
        Me.BRe.MinimumWidth = 6
        Me.BRe.Name = "BRe"
        Me.BRe.Width = 65
        '
        'Bbo
        '
        Me.Bbo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Bbo.DefaultCellStyle = DataGridViewCellStyle13
        Me.Bbo.HeaderText = "BBouc"
        Me.Bbo.MinimumWidth = 6
        Me.Bbo.Name = "Bbo"
        Me.Bbo.Width = 65
        '
        'ESUS
        '
        Me.ESUS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ESUS.DefaultCellStyle = DataGridViewCellStyle14
        Me.ESUS.HeaderText = "ESolUtile"
        Me.ESUS.MinimumWidth = 6
        Me.ESUS.Name = "ESUS"
        Me.ESUS.Width = 65
        '
        'FSAV_
        '
        Me.FSAV_.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.FSAV_.DefaultCellStyle = DataGridViewCellStyle15
        Me.FSAV_.HeaderText = "FSAV"
        Me.FSAV_.MinimumWidth = 6
        Me.FSAV_.Name = "FSAV_"
        Me.FSAV_.Width = 65
        '
        'F2_
        '
        Me.F2_.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.F2_.DefaultCellStyle = DataGridViewCellStyle16
        Me.F2_.HeaderText = "CoefF2"
        Me.F2_.MinimumWidth = 6
        Me.F2_.Name = "F2_"
        Me.F2_.Width = 65
        '
        'Pro1
        '
        Me.Pro1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Pro1.DefaultCellStyle = DataGridViewCellStyle17
        Me.Pro1.HeaderText = "Prod@T1"
        Me.Pro1.MinimumWidth = 6
        Me.Pro1.Name = "Pro1"
        Me.Pro1.Width = 65
        '
        'Pro50
        '
        Me.Pro50.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Pro50.DefaultCellStyle = DataGridViewCellStyle18
        Me.Pro50.HeaderText = "Prod@T2"
        Me.Pro50.MinimumWidth = 6
        Me.Pro50.Name = "Pro50"
        Me.Pro50.Width = 65
        '
        'Pro75
        '
        Me.Pro75.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Pro75.DefaultCellStyle = DataGridViewCellStyle19
        Me.Pro75.HeaderText = "Prod@T3"
        Me.Pro75.MinimumWidth = 6
        Me.Pro75.Name = "Pro75"
        Me.Pro75.Width = 65
        '
        'GroupBoxInstallation
        '
        Me.GroupBoxInstallation.Controls.Add(Me.PriseEnCompteModification)
        Me.GroupBoxInstallation.Controls.Add(Me.TextBoxFichierInstallation)
        Me.GroupBoxInstallation.Controls.Add(Me.LectureFichierInstallation)
        Me.GroupBoxInstallation.Location = New System.Drawing.Point(11, 0)
        Me.GroupBoxInstallation.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBoxInstallation.Name = "GroupBoxInstallation"
        Me.GroupBoxInstallation.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBoxInstallation.Size = New System.Drawing.Size(427, 475)
        Me.GroupBoxInstallation.TabIndex = 6
        Me.GroupBoxInstallation.TabStop = False
        Me.GroupBoxInstallation.Text = "Configuration de l'installation"
        '
        'PriseEnCompteModification
        '
        Me.PriseEnCompteModification.Location = New System.Drawing.Point(21, 430)
        Me.PriseEnCompteModification.Margin = New System.Windows.Forms.Padding(4)
        Me.PriseEnCompteModification.Name = "PriseEnCompteModification"
        Me.PriseEnCompteModification.Size = New System.Drawing.Size(376, 28)
        Me.PriseEnCompteModification.TabIndex = 3
        Me.PriseEnCompteModification.Text = "Validation et sauvegarde modifications"
        Me.PriseEnCompteModification.UseVisualStyleBackColor = True
        '
        'TextBoxFichierInstallation
        '
        Me.TextBoxFichierInstallation.AcceptsReturn = True
        Me.TextBoxFichierInstallation.Location = New System.Drawing.Point(8, 54)
        Me.TextBoxFichierInstallation.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxFichierInstallation.Multiline = True
        Me.TextBoxFichierInstallation.Name = "TextBoxFichierInstallation"
        Me.TextBoxFichierInstallation.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxFichierInstallation.Size = New System.Drawing.Size(411, 361)
        Me.TextBoxFichierInstallation.TabIndex = 2
        Me.TextBoxFichierInstallation.WordWrap = False
        '
        'OpenFileDialog_FichierInstallation
        '
        Me.OpenFileDialog_FichierInstallation.Filter = "Fichiers installation (*.inst)|*.inst"
        '
        'GroupBoxMeteo
        '
        Me.GroupBoxMeteo.Controls.Add(Me.Label10)
        Me.GroupBoxMeteo.Controls.Add(Me.Label9)
        Me.GroupBoxMeteo.Controls.Add(Me.Label8)
        Me.GroupBoxMeteo.Controls.Add(Me.Label7)
        Me.GroupBoxMeteo.Controls.Add(Me.Label6)
        Me.GroupBoxMeteo.Controls.Add(Me.Label5)
        Me.GroupBoxMeteo.Controls.Add(Me.Label4)
        Me.GroupBoxMeteo.Controls.Add(Me.Label3)
        Me.GroupBoxMeteo.Controls.Add(Me.Label2)
        Me.GroupBoxMeteo.Controls.Add(Me.LabelLongitude)
        Me.GroupBoxMeteo.Controls.Add(Me.LabelLatitude)
        Me.GroupBoxMeteo.Controls.Add(Me.Label1)
        Me.GroupBoxMeteo.Controls.Add(Me.LectureFichierMeteo)
        Me.GroupBoxMeteo.Location = New System.Drawing.Point(11, 505)
        Me.GroupBoxMeteo.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBoxMeteo.Name = "GroupBoxMeteo"
        Me.GroupBoxMeteo.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBoxMeteo.Size = New System.Drawing.Size(397, 404)
        Me.GroupBoxMeteo.TabIndex = 8
        Me.GroupBoxMeteo.TabStop = False
        Me.GroupBoxMeteo.Text = "Fichier Météo"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(61, 382)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(172, 16)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "3 stations pour la Martinique"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(61, 362)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(178, 16)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "1 station pour la Guadeloupe"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(61, 342)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(164, 16)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "4 stations pour la Guyanne"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(61, 322)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(236, 16)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "13 stations pour la Nouvelle Calédonie"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(61, 302)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(233, 16)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "9 stations pour la Polynésie Française"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(61, 282)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(137, 16)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "1 station pour Mayotte"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(61, 262)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(160, 16)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "2 stations pour la Réunion"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(61, 242)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(254, 16)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "190 stations pour la France métropolitaine"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(5, 222)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(376, 20)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "https://climate.onebuilding.org" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'LabelLongitude
        '
        Me.LabelLongitude.AutoSize = True
        Me.LabelLongitude.Location = New System.Drawing.Point(19, 106)
        Me.LabelLongitude.Name = "LabelLongitude"
        Me.LabelLongitude.Size = New System.Drawing.Size(72, 16)
        Me.LabelLongitude.TabIndex = 13
        Me.LabelLongitude.Text = "Longitude :"
        '
        'LabelLatitude
        '
        Me.LabelLatitude.AutoSize = True
        Me.LabelLatitude.Location = New System.Drawing.Point(19, 72)
        Me.LabelLatitude.Name = "LabelLatitude"
        Me.LabelLatitude.Size = New System.Drawing.Size(60, 16)
        Me.LabelLatitude.TabIndex = 12
        Me.LabelLatitude.Text = "Latitude :"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(7, 133)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(376, 75)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Uniquement des fichiers au pas de temps horaire, et au format EPW (générés par PVG" &
    "IS ou téléchargés depuis https://climate.onebuilding.org/WMO_Region_6_Europe/FRA" &
    "_France/index.html)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'LectureFichierMeteo
        '
        Me.LectureFichierMeteo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LectureFichierMeteo.Location = New System.Drawing.Point(101, 23)
        Me.LectureFichierMeteo.Margin = New System.Windows.Forms.Padding(4)
        Me.LectureFichierMeteo.Name = "LectureFichierMeteo"
        Me.LectureFichierMeteo.Size = New System.Drawing.Size(187, 28)
        Me.LectureFichierMeteo.TabIndex = 0
        Me.LectureFichierMeteo.Text = "2. Lecture FichierMeteo.epw"
        Me.LectureFichierMeteo.UseVisualStyleBackColor = False
        '
        'OpenFileDialog_FichierMeteo
        '
        Me.OpenFileDialog_FichierMeteo.Filter = "Fichiers EPW (*.epw)|*.epw"
        '
        'GroupBoxBesoins
        '
        Me.GroupBoxBesoins.Controls.Add(Me.PriseEncompteModificationBesoins)
        Me.GroupBoxBesoins.Controls.Add(Me.DataGridBesoins)
        Me.GroupBoxBesoins.Controls.Add(Me.LectureFichierBesoins)
        Me.GroupBoxBesoins.Location = New System.Drawing.Point(446, 0)
        Me.GroupBoxBesoins.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBoxBesoins.Name = "GroupBoxBesoins"
        Me.GroupBoxBesoins.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBoxBesoins.Size = New System.Drawing.Size(500, 475)
        Me.GroupBoxBesoins.TabIndex = 11
        Me.GroupBoxBesoins.TabStop = False
        Me.GroupBoxBesoins.Text = "Fichier des besoins thermiques"
        '
        'PriseEncompteModificationBesoins
        '
        Me.PriseEncompteModificationBesoins.Location = New System.Drawing.Point(61, 433)
        Me.PriseEncompteModificationBesoins.Margin = New System.Windows.Forms.Padding(4)
        Me.PriseEncompteModificationBesoins.Name = "PriseEncompteModificationBesoins"
        Me.PriseEncompteModificationBesoins.Size = New System.Drawing.Size(376, 28)
        Me.PriseEncompteModificationBesoins.TabIndex = 7
        Me.PriseEncompteModificationBesoins.Text = "Validation et sauvegarde modifications"
        Me.PriseEncompteModificationBesoins.UseVisualStyleBackColor = True
        '
        'DataGridBesoins
        '
        Me.DataGridBesoins.AllowUserToAddRows = False
        Me.DataGridBesoins.AllowUserToResizeColumns = False
        Me.DataGridBesoins.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridBesoins.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridBesoins.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridBesoins.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8})
        Me.DataGridBesoins.Location = New System.Drawing.Point(8, 54)
        Me.DataGridBesoins.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridBesoins.Name = "DataGridBesoins"
        Me.DataGridBesoins.RowHeadersWidth = 10
        Me.DataGridBesoins.Size = New System.Drawing.Size(484, 361)
        Me.DataGridBesoins.TabIndex = 6
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn1.HeaderText = "Mois"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.Width = 28
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn2.HeaderText = "VECS"
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 40
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn3.HeaderText = "TECS"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 40
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn4.HeaderText = "VHyg"
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 40
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle24
        Me.DataGridViewTextBoxColumn5.HeaderText = "TPisHy"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 40
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle25
        Me.DataGridViewTextBoxColumn6.HeaderText = "Pis_Open"
        Me.DataGridViewTextBoxColumn6.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 55
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle26
        Me.DataGridViewTextBoxColumn7.HeaderText = "Pis_Bes"
        Me.DataGridViewTextBoxColumn7.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 55
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle27
        Me.DataGridViewTextBoxColumn8.HeaderText = "TPisCh"
        Me.DataGridViewTextBoxColumn8.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 47
        '
        'LectureFichierBesoins
        '
        Me.LectureFichierBesoins.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LectureFichierBesoins.Location = New System.Drawing.Point(8, 23)
        Me.LectureFichierBesoins.Margin = New System.Windows.Forms.Padding(4)
        Me.LectureFichierBesoins.Name = "LectureFichierBesoins"
        Me.LectureFichierBesoins.Size = New System.Drawing.Size(484, 28)
        Me.LectureFichierBesoins.TabIndex = 0
        Me.LectureFichierBesoins.Text = "3. Lecture FichierBesoins.ECS"
        Me.LectureFichierBesoins.UseVisualStyleBackColor = False
        '
        'OpenFileDialog_FichierBesoins
        '
        Me.OpenFileDialog_FichierBesoins.Filter = "Fichiers ECS (*.ecs)|*.ecs"
        '
        'CalculPrincipal
        '
        Me.CalculPrincipal.BackColor = System.Drawing.Color.Red
        Me.CalculPrincipal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalculPrincipal.Location = New System.Drawing.Point(1340, 83)
        Me.CalculPrincipal.Margin = New System.Windows.Forms.Padding(4)
        Me.CalculPrincipal.Name = "CalculPrincipal"
        Me.CalculPrincipal.Size = New System.Drawing.Size(158, 82)
        Me.CalculPrincipal.TabIndex = 12
        Me.CalculPrincipal.Text = "Calcul Principal"
        Me.CalculPrincipal.UseVisualStyleBackColor = False
        '
        'TextBoxData
        '
        Me.TextBoxData.AcceptsReturn = True
        Me.TextBoxData.Location = New System.Drawing.Point(1239, 175)
        Me.TextBoxData.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxData.Multiline = True
        Me.TextBoxData.Name = "TextBoxData"
        Me.TextBoxData.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxData.Size = New System.Drawing.Size(764, 319)
        Me.TextBoxData.TabIndex = 13
        '
        'LabelVersion
        '
        Me.LabelVersion.AutoSize = True
        Me.LabelVersion.Location = New System.Drawing.Point(1845, 9)
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.Size = New System.Drawing.Size(165, 16)
        Me.LabelVersion.TabIndex = 15
        Me.LabelVersion.Text = "Version 2.01 du 04/12/2024"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CalculTEFMarseille)
        Me.GroupBox1.Controls.Add(Me.CalculTEFNantes)
        Me.GroupBox1.Controls.Add(Me.CalculTEFLille)
        Me.GroupBox1.Controls.Add(Me.CalculKTTRNSYS)
        Me.GroupBox1.Controls.Add(Me.LabelSurfaceUnit)
        Me.GroupBox1.Controls.Add(Me.LabelKeymarkCapteur)
        Me.GroupBox1.Controls.Add(Me.LabelTypeCapteur)
        Me.GroupBox1.Controls.Add(Me.LabelModeleCapteur)
        Me.GroupBox1.Controls.Add(Me.LabelMarqueCapteur)
        Me.GroupBox1.Controls.Add(Me.LabelCapteur)
        Me.GroupBox1.Controls.Add(Me.SelectionCapteur)
        Me.GroupBox1.Location = New System.Drawing.Point(954, 0)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(277, 475)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Configuration de l'installation"
        '
        'CalculTEFMarseille
        '
        Me.CalculTEFMarseille.AutoSize = True
        Me.CalculTEFMarseille.Location = New System.Drawing.Point(31, 401)
        Me.CalculTEFMarseille.Name = "CalculTEFMarseille"
        Me.CalculTEFMarseille.Size = New System.Drawing.Size(202, 20)
        Me.CalculTEFMarseille.TabIndex = 12
        Me.CalculTEFMarseille.Text = "Calcul TEF Type15 Marseille"
        Me.CalculTEFMarseille.UseVisualStyleBackColor = True
        '
        'CalculTEFNantes
        '
        Me.CalculTEFNantes.AutoSize = True
        Me.CalculTEFNantes.Location = New System.Drawing.Point(31, 373)
        Me.CalculTEFNantes.Name = "CalculTEFNantes"
        Me.CalculTEFNantes.Size = New System.Drawing.Size(190, 20)
        Me.CalculTEFNantes.TabIndex = 11
        Me.CalculTEFNantes.Text = "Calcul TEF Type15 Nantes"
        Me.CalculTEFNantes.UseVisualStyleBackColor = True
        '
        'CalculTEFLille
        '
        Me.CalculTEFLille.AutoSize = True
        Me.CalculTEFLille.Location = New System.Drawing.Point(31, 350)
        Me.CalculTEFLille.Name = "CalculTEFLille"
        Me.CalculTEFLille.Size = New System.Drawing.Size(171, 20)
        Me.CalculTEFLille.TabIndex = 10
        Me.CalculTEFLille.Text = "Calcul TEF Type15 Lille"
        Me.CalculTEFLille.UseVisualStyleBackColor = True
        '
        'CalculKTTRNSYS
        '
        Me.CalculKTTRNSYS.AutoSize = True
        Me.CalculKTTRNSYS.Location = New System.Drawing.Point(31, 324)
        Me.CalculKTTRNSYS.Name = "CalculKTTRNSYS"
        Me.CalculKTTRNSYS.Size = New System.Drawing.Size(145, 20)
        Me.CalculKTTRNSYS.TabIndex = 9
        Me.CalculKTTRNSYS.Text = "Calcul KT TRNSYS"
        Me.CalculKTTRNSYS.UseVisualStyleBackColor = True
        '
        'LabelSurfaceUnit
        '
        Me.LabelSurfaceUnit.AutoSize = True
        Me.LabelSurfaceUnit.Location = New System.Drawing.Point(7, 264)
        Me.LabelSurfaceUnit.Name = "LabelSurfaceUnit"
        Me.LabelSurfaceUnit.Size = New System.Drawing.Size(105, 16)
        Me.LabelSurfaceUnit.TabIndex = 7
        Me.LabelSurfaceUnit.Text = "Surface unitaire :"
        '
        'LabelKeymarkCapteur
        '
        Me.LabelKeymarkCapteur.AutoSize = True
        Me.LabelKeymarkCapteur.Location = New System.Drawing.Point(7, 234)
        Me.LabelKeymarkCapteur.Name = "LabelKeymarkCapteur"
        Me.LabelKeymarkCapteur.Size = New System.Drawing.Size(76, 16)
        Me.LabelKeymarkCapteur.TabIndex = 6
        Me.LabelKeymarkCapteur.Text = "Certification"
        '
        'LabelTypeCapteur
        '
        Me.LabelTypeCapteur.AutoSize = True
        Me.LabelTypeCapteur.Location = New System.Drawing.Point(7, 204)
        Me.LabelTypeCapteur.Name = "LabelTypeCapteur"
        Me.LabelTypeCapteur.Size = New System.Drawing.Size(39, 16)
        Me.LabelTypeCapteur.TabIndex = 5
        Me.LabelTypeCapteur.Text = "Type"
        '
        'LabelModeleCapteur
        '
        Me.LabelModeleCapteur.AutoSize = True
        Me.LabelModeleCapteur.Location = New System.Drawing.Point(7, 174)
        Me.LabelModeleCapteur.Name = "LabelModeleCapteur"
        Me.LabelModeleCapteur.Size = New System.Drawing.Size(53, 16)
        Me.LabelModeleCapteur.TabIndex = 3
        Me.LabelModeleCapteur.Text = "Modele"
        '
        'LabelMarqueCapteur
        '
        Me.LabelMarqueCapteur.AutoSize = True
        Me.LabelMarqueCapteur.Location = New System.Drawing.Point(7, 144)
        Me.LabelMarqueCapteur.Name = "LabelMarqueCapteur"
        Me.LabelMarqueCapteur.Size = New System.Drawing.Size(53, 16)
        Me.LabelMarqueCapteur.TabIndex = 2
        Me.LabelMarqueCapteur.Text = "Marque"
        '
        'LabelCapteur
        '
        Me.LabelCapteur.Location = New System.Drawing.Point(7, 29)
        Me.LabelCapteur.Name = "LabelCapteur"
        Me.LabelCapteur.Size = New System.Drawing.Size(250, 67)
        Me.LabelCapteur.TabIndex = 1
        Me.LabelCapteur.Text = "Les caractéristiques du FichierInstallation ne sont pas prises en compte (sauf si " &
    "DefCapteur=1). Il est donc nécessaire de choisir un capteur."
        '
        'SelectionCapteur
        '
        Me.SelectionCapteur.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SelectionCapteur.Location = New System.Drawing.Point(8, 108)
        Me.SelectionCapteur.Margin = New System.Windows.Forms.Padding(4)
        Me.SelectionCapteur.Name = "SelectionCapteur"
        Me.SelectionCapteur.Size = New System.Drawing.Size(249, 28)
        Me.SelectionCapteur.TabIndex = 0
        Me.SelectionCapteur.Text = "4. Sélection Capteur"
        Me.SelectionCapteur.UseVisualStyleBackColor = False
        '
        'OpenFileDialog_FichierCapteur
        '
        Me.OpenFileDialog_FichierCapteur.Filter = "Fichiers capteur (*.capteur)|*.capteur"
        '
        'SaveFileDialog_FichierInstallation
        '
        Me.SaveFileDialog_FichierInstallation.Filter = "Fichiers installation (*.inst)|*.inst"
        '
        'SaveFileDialog_FichierBesoins
        '
        Me.SaveFileDialog_FichierBesoins.Filter = "Fichiers ECS (*.ecs)|*.ecs"
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel2.Location = New System.Drawing.Point(1844, 54)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(159, 98)
        Me.Panel2.TabIndex = 17
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.Resources._580b57fcd9996e24bc43c44c
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel1.Location = New System.Drawing.Point(1242, 79)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(91, 86)
        Me.Panel1.TabIndex = 14
        '
        'AideSaisie
        '
        Me.AideSaisie.Location = New System.Drawing.Point(1670, 54)
        Me.AideSaisie.Name = "AideSaisie"
        Me.AideSaisie.Size = New System.Drawing.Size(92, 82)
        Me.AideSaisie.TabIndex = 18
        Me.AideSaisie.Text = "Aide à la saisie d'une installation"
        Me.AideSaisie.UseVisualStyleBackColor = True
        '
        'Solo2025Noyau
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(2014, 917)
        Me.Controls.Add(Me.AideSaisie)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.LabelVersion)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TextBoxData)
        Me.Controls.Add(Me.CalculPrincipal)
        Me.Controls.Add(Me.GroupBoxBesoins)
        Me.Controls.Add(Me.GroupBoxMeteo)
        Me.Controls.Add(Me.GroupBoxInstallation)
        Me.Controls.Add(Me.DataGridAffichage)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Solo2025Noyau"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "SOLO2025 - Noyau de calcul"
        CType(Me.DataGridAffichage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxInstallation.ResumeLayout(False)
        Me.GroupBoxInstallation.PerformLayout()
        Me.GroupBoxMeteo.ResumeLayout(False)
        Me.GroupBoxMeteo.PerformLayout()
        Me.GroupBoxBesoins.ResumeLayout(False)
        CType(Me.DataGridBesoins, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
