' A Windows form that loads an installation description, hourly weather, monthly hot-water needs
' and a collector sheet through file dialogs, and copies what it reads into fields shared with the
' rest of the class. The installation table is parsed, echoed into a text box and mapped by fixed
' row index onto named fields. That text box, and the needs grid, can be edited and saved back to
' disk. The calculation button resets the constants first, then runs the climate, installation,
' needs and Solo steps in that order. The climate step reduces the hourly weather arrays to
' monthly means and totals.
Imports System.IO
Imports System.Math

Partial Public Class Solo2025Noyau
    Inherits System.Windows.Forms.Form

#Region "Saisie installation"
    Private Sub AideSaisie_Click(sender As Object, e As EventArgs) Handles AideSaisie.Click
        AideSaisieInstallation.Visible = True
    End Sub

    Private Sub Solo2025Noyau_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The current culture's decimal separator is captured when the form loads, before any file
        ' is read.
        SeparateurDecimal = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator

        AideSaisieInstallation.Visible = False
        ' The needs grid gets one row per month; LectureFichierBesoins_Click and
        ' PriseEncompteModificationBesoins_Click address rows 0 to 11 directly, so these rows must
        ' exist first.
        DataGridAffichage.Rows.Add(13)
        DataGridBesoins.Rows.Add(12)

        ' The folders are built from the current working directory, so they follow wherever the
        ' program was started from, not where the executable sits.
        OpenFileDialog_FichierBesoins.InitialDirectory = Directory.GetCurrentDirectory & "\BesoinsECS"
        OpenFileDialog_FichierInstallation.InitialDirectory = Directory.GetCurrentDirectory & "\Installations"
        OpenFileDialog_FichierMeteo.InitialDirectory = Directory.GetCurrentDirectory & "\Climats"
        OpenFileDialog_FichierCapteur.InitialDirectory = Directory.GetCurrentDirectory & "\Capteurs"

        SaveFileDialog_FichierBesoins.InitialDirectory = Directory.GetCurrentDirectory & "\BesoinsECS"
        SaveFileDialog_FichierInstallation.InitialDirectory = Directory.GetCurrentDirectory & "\Installations"

        ' The KT TRNSYS option and the three TEF city options start unchecked and hidden.
        CalculKTTRNSYS.Checked = False
        CalculKTTRNSYS.Visible = False

        CalculTEFLille.Checked = False
        CalculTEFLille.Visible = False

        CalculTEFNantes.Checked = False
        CalculTEFNantes.Visible = False

        CalculTEFMarseille.Checked = False
        CalculTEFMarseille.Visible = False
    End Sub

#End Region

#Region "Lecture des fichiers de saisie"
    Private Sub Lecture_Click(sender As Object, e As EventArgs) Handles LectureFichierInstallation.Click
        TextBoxFichierInstallation.Clear()
        ' Nothing is cleared from the shared fields on cancel; only the text box is emptied.
        If OpenFileDialog_FichierInstallation.ShowDialog = DialogResult.OK Then
            FileNameInstallation = OpenFileDialog_FichierInstallation.FileName

            Utilitaires.LectureFichierInstallation(FileNameInstallation, NbLigneFichierInstallation, TableauInstallation, MessageLectureInstallation)
            For I = 0 To NbLigneFichierInstallation - 1
                ' Rows tagged "Data" are shown as name=value from columns 1 and 2; any other row
                ' shows only its column 1 text, so the box mirrors the file layout.
                If TableauInstallation(I, 0) = "Data" Then
                    TextBoxFichierInstallation.AppendText(TableauInstallation(I, 1) & "=" & TableauInstallation(I, 2) & vbCrLf)
                Else
                    TextBoxFichierInstallation.AppendText(TableauInstallation(I, 1) & vbCrLf)
                End If
            Next
            ' Must run after the table is filled, since it reads fixed rows of
            ' TableauInstallation.
            AffectationVariables()
        End If
    End Sub
    Private Sub PriseEnCompteModification_Click(sender As Object, e As EventArgs) Handles PriseEnCompteModification.Click
        Dim I As Integer
        If SaveFileDialog_FichierInstallation.ShowDialog = DialogResult.OK Then
            FileNameInstallation = SaveFileDialog_FichierInstallation.FileName
            ' The file is written before the box is cleared, because the box is the only source of
            ' the edited text.
            Using sw As New StreamWriter(FileNameInstallation)
                ' Writes the text box as it stands, with the lines the user added or removed.
                sw.Write(TextBoxFichierInstallation.Text)
            End Using

            TextBoxFichierInstallation.Clear()

            ' The saved file is read back so that TableauInstallation and the shared fields
            ' reflect the edits, and the box is rebuilt from the parsed result rather than the raw
            ' typed text.
            Utilitaires.LectureFichierInstallation(FileNameInstallation, NbLigneFichierInstallation, TableauInstallation, MessageLectureInstallation)
            For I = 0 To NbLigneFichierInstallation - 1
                If TableauInstallation(I, 0) = "Data" Then
                    TextBoxFichierInstallation.AppendText(TableauInstallation(I, 1) & "=" & TableauInstallation(I, 2) & vbCrLf)
                Else
                    TextBoxFichierInstallation.AppendText(TableauInstallation(I, 1) & vbCrLf)
                End If
            Next
            AffectationVariables()
        End If
    End Sub
    ''' <summary>
    ''' Each field takes column 2 of a fixed row, so the installation file must keep its rows in
    ''' this exact order. Rows 0, 6, 11, 16, 23, 29, 33, 34, 37, 43 and 49 are never read here.
    ''' Inserting or removing a line in the file shifts every later value onto the wrong field.
    ''' </summary>
    Private Sub AffectationVariables()
        VarianteStockage = TableauInstallation(1, 2)
        VarianteEchangeurPrimaire = TableauInstallation(2, 2)
        VarianteStockageET = TableauInstallation(3, 2)
        VarianteBouclage = TableauInstallation(4, 2)
        VariantePiscine = TableauInstallation(5, 2)

        Def_Capteur = TableauInstallation(7, 2)
        NbCapteurs = TableauInstallation(8, 2)
        Azimuth = TableauInstallation(9, 2)
        Inclinaison = TableauInstallation(10, 2)
        ' Only when Def_Capteur is 1 do the collector coefficients come from the installation
        ' file, with a3 to a8 forced to zero. Otherwise these fields keep whatever was last set,
        ' for example by SlectionCapteur_Click, and whichever of the two ran last wins.
        If Def_Capteur = 1 Then
            Scapt_Uni = TableauInstallation(12, 2)
            Coef_eta0 = TableauInstallation(13, 2)
            Coef_a1 = TableauInstallation(14, 2)
            Coef_a2 = TableauInstallation(15, 2)
            Coef_a3 = 0
            Coef_a4 = 0
            Coef_a5 = 0
            Coef_a6 = 0
            Coef_a7 = 0
            Coef_a8 = 0
        End If

        NbBallon = TableauInstallation(17, 2)

        Stock_VolUni = TableauInstallation(18, 2)
        Stock_EpIsol = TableauInstallation(19, 2)
        Stock_NatureIsol = TableauInstallation(20, 2)
        Stock_Situation = TableauInstallation(21, 2)
        Stock_Tenv = TableauInstallation(22, 2)

        DefEch = TableauInstallation(24, 2)
        KEchSpe = TableauInstallation(25, 2)
        EchExt_PuisSpe = TableauInstallation(26, 2)
        EchExt_TPrimOut = TableauInstallation(27, 2)
        EchExt_TSecIn = TableauInstallation(28, 2)

        DefPrimaire = TableauInstallation(30, 2)
        Primaire_Long = TableauInstallation(31, 2)
        Primaire_KL = TableauInstallation(32, 2)

        DefET_EchImm = TableauInstallation(35, 2)
        ET_KEchImmSpe = TableauInstallation(36, 2)

        DefET_EchExt = TableauInstallation(38, 2)
        ET_KEchExtSpe = TableauInstallation(39, 2)

        DefET_Circuit = TableauInstallation(40, 2)
        DefETCircuit_Long = TableauInstallation(41, 2)
        DefETCircuit_KL = TableauInstallation(42, 2)

        Def_Bouclage = TableauInstallation(44, 2)
        Bouclage_Debit = TableauInstallation(45, 2)
        Bouclage_DT = TableauInstallation(46, 2)
        Bouclage_Long = TableauInstallation(47, 2)
        Bouclage_KL = TableauInstallation(48, 2)

        'Piscine 
        Def_Piscine = TableauInstallation(50, 2)
        Piscine_Surface = TableauInstallation(51, 2)
        Piscine_Profondeur = TableauInstallation(52, 2)
        Piscine_Couverture = TableauInstallation(53, 2)
        Piscine_ResistCouv = TableauInstallation(54, 2)
        Piscine_Situation = TableauInstallation(55, 2)
        Piscine_Exposition = TableauInstallation(56, 2)
        Piscine_TempInt = TableauInstallation(57, 2)
        Piscine_Renouv = TableauInstallation(58, 2)
        Piscine_Echangeur = TableauInstallation(59, 2)
        Piscine_PuissEchSpe = TableauInstallation(60, 2)

        ' Columns are greyed or whitened by VariantePiscine. Value 3 greys columns 2 and 3, and
        ' only value 1 whitens columns 4 and 5. Values 2 and 3 whiten column 8 and pick column 6
        ' or 7 by Def_Piscine. For example, VariantePiscine 2 with Def_Piscine 1 gives columns 2,
        ' 3, 7 and 8 white and columns 4, 5 and 6 grey. Any other variant greys columns 6 to 8.
        If VariantePiscine = 3 Then
            DataGridViewTextBoxColumn2.DefaultCellStyle.BackColor = Color.Gray
        Else
            DataGridViewTextBoxColumn2.DefaultCellStyle.BackColor = Color.White
        End If

        If VariantePiscine = 3 Then
            DataGridViewTextBoxColumn3.DefaultCellStyle.BackColor = Color.Gray
        Else
            DataGridViewTextBoxColumn3.DefaultCellStyle.BackColor = Color.White
        End If

        If VariantePiscine = 1 Then
            DataGridViewTextBoxColumn4.DefaultCellStyle.BackColor = Color.White
        Else
            DataGridViewTextBoxColumn4.DefaultCellStyle.BackColor = Color.Gray
        End If

        If VariantePiscine = 1 Then
            DataGridViewTextBoxColumn5.DefaultCellStyle.BackColor = Color.White
        Else
            DataGridViewTextBoxColumn5.DefaultCellStyle.BackColor = Color.Gray
        End If

        If VariantePiscine = 2 Or VariantePiscine = 3 Then
            If Def_Piscine = 0 Then
                DataGridViewTextBoxColumn6.DefaultCellStyle.BackColor = Color.White
                DataGridViewTextBoxColumn7.DefaultCellStyle.BackColor = Color.Gray
            Else
                DataGridViewTextBoxColumn6.DefaultCellStyle.BackColor = Color.Gray
                DataGridViewTextBoxColumn7.DefaultCellStyle.BackColor = Color.White
            End If
            DataGridViewTextBoxColumn8.DefaultCellStyle.BackColor = Color.White
        Else
            DataGridViewTextBoxColumn6.DefaultCellStyle.BackColor = Color.Gray
            DataGridViewTextBoxColumn7.DefaultCellStyle.BackColor = Color.Gray
            DataGridViewTextBoxColumn8.DefaultCellStyle.BackColor = Color.Gray
        End If
    End Sub
    Private Sub LectureFichierMeteo_Click(sender As Object, e As EventArgs) Handles LectureFichierMeteo.Click
        If OpenFileDialog_FichierMeteo.ShowDialog = DialogResult.OK Then
            FileNameMeteo = OpenFileDialog_FichierMeteo.FileName

            ' The EPW file fills TableauMeteo along with the latitude and longitude.
            ' AffectationMeteo then splits the table into the hourly arrays that CalculClimat
            ' reads, so the weather must be loaded before the calculation runs.
            LectureFichierMeteoEPW(FileNameMeteo, TableauMeteo, Latitude, Longitude, NbItem, MessageLectureMeteo)

            AffectationMeteo(TableauMeteo, T2m, RH, G, Gb, Gd, IR, WS10m, WD10m, SP)

            Dim T1 As String
            ' A latitude of exactly 0 is labelled south, and a longitude of exactly 0 is labelled
            ' west, because both tests are strict.
            If Latitude > 0 Then
                T1 = "  Hémisphère Nord"
            Else
                T1 = "  Hémisphère Sud"
            End If

            Dim T2 As String
            If Longitude > 0 Then
                T2 = "  Est du méridien de Greenwitch"
            Else
                T2 = "  Ouest du méridien de Greenwitch"
            End If
            LabelLatitude.Text = "Latitude : " & Latitude & T1
            LabelLongitude.Text = "Longitude : " & Longitude & T2
        End If
    End Sub
    Private Sub LectureFichierBesoins_Click(sender As Object, e As EventArgs) Handles LectureFichierBesoins.Click
        Dim I As Integer

        If OpenFileDialog_FichierBesoins.ShowDialog = DialogResult.OK Then
            FileNameBesoins = OpenFileDialog_FichierBesoins.FileName

            ' Read messages go to MessageLectureInstallation, the same field the installation
            ' reader uses.
            Utilitaires.LectureFichierBesoins(FileNameBesoins, VECS, TECS, VHyg, TPisc, Piscine_Ouverte, Piscine_Besoins, TPiscine, NbItem, MessageLectureInstallation)

            ' The monthly arrays are indexed 1 to 12, while grid rows are 0 to 11, hence I - 1.
            For I = 1 To 12
                DataGridBesoins.Rows(I - 1).Cells(0).Value = I
                DataGridBesoins.Rows(I - 1).Cells(1).Value = VECS(I)
                DataGridBesoins.Rows(I - 1).Cells(2).Value = TECS(I)
                DataGridBesoins.Rows(I - 1).Cells(3).Value = VHyg(I)
                DataGridBesoins.Rows(I - 1).Cells(4).Value = TPisc(I)
                DataGridBesoins.Rows(I - 1).Cells(5).Value = Piscine_Ouverte(I)
                DataGridBesoins.Rows(I - 1).Cells(6).Value = Piscine_Besoins(I)
                DataGridBesoins.Rows(I - 1).Cells(7).Value = TPiscine(I)
            Next I
        End If
    End Sub
    Private Sub PriseEncompteModificationBesoins_Click(sender As Object, e As EventArgs) Handles PriseEncompteModificationBesoins.Click
        Dim I As Integer

        If SaveFileDialog_FichierBesoins.ShowDialog = DialogResult.OK Then
            FileNameBesoins = SaveFileDialog_FichierBesoins.FileName

            ' The grid is copied back into the arrays before writing, so the saved file and the
            ' in-memory needs always match.
            For I = 1 To 12
                VECS(I) = DataGridBesoins.Rows(I - 1).Cells(1).Value
                TECS(I) = DataGridBesoins.Rows(I - 1).Cells(2).Value
                VHyg(I) = DataGridBesoins.Rows(I - 1).Cells(3).Value
                TPisc(I) = DataGridBesoins.Rows(I - 1).Cells(4).Value
                Piscine_Ouverte(I) = DataGridBesoins.Rows(I - 1).Cells(5).Value
                Piscine_Besoins(I) = DataGridBesoins.Rows(I - 1).Cells(6).Value
                TPiscine(I) = DataGridBesoins.Rows(I - 1).Cells(7).Value
            Next I

            ' The file is a sequence of blocks in a fixed order: ECS volume, ECS temperature,
            ' hygiene volume, pool set point, pool open flag, pool needs and pool temperature.
            ' Each block has one or two lines starting with "!" followed by 12 monthly values, one
            ' per line.
            Using sw As New StreamWriter(FileNameBesoins)
                sw.WriteLine("! Consommation journaliere ECS en litres/jour : valeur mensuelle")
                For I = 1 To 12
                    sw.WriteLine(VECS(I))
                Next I

                sw.WriteLine("! Temperature de production de l'ECS")
                For I = 1 To 12
                    sw.WriteLine(TECS(I))
                Next I

                sw.WriteLine("! Consommation journalière d’eau chaude sanitaire pour le renouvellement d’eau hygiénique (si VariantePiscine=1) : valeur mensuelle")
                For I = 1 To 12
                    sw.WriteLine(VHyg(I))
                Next I

                sw.WriteLine("! Température de consigne de la piscine (si VariantePiscine=1) : Valeur mensuelle")
                For I = 1 To 12
                    sw.WriteLine(TPisc(I))
                Next I

                sw.WriteLine("! Si (Def_Piscine = 0 = Bilan simplifié des piscines à partir des caractéristiques des bassins)")
                sw.WriteLine("! Piscine ouverte ")
                For I = 1 To 12
                    sw.WriteLine(Piscine_Ouverte(I))
                Next I
                sw.WriteLine("! Si (Def_Piscine = 1 = Saisie mensuelle des besoins de réchauffage des bassins)")
                sw.WriteLine("!Piscine_Besoins")
                For I = 1 To 12
                    sw.WriteLine(Piscine_Besoins(I))
                Next I

                sw.WriteLine("! Temperature de consigne de la piscine")
                For I = 1 To 12
                    sw.WriteLine(TPiscine(I))
                Next I
            End Using
        End If
    End Sub

    Private Sub SlectionCapteur_Click(sender As Object, e As EventArgs) Handles SelectionCapteur.Click
        If OpenFileDialog_FichierCapteur.ShowDialog = DialogResult.OK Then
            FileNameCapteur = OpenFileDialog_FichierCapteur.FileName
        End If

        ' The table is read from whatever FileNameCapteur holds at this point, and its fixed slots
        ' are mapped below.
        LectureFichierCapteur(FileNameCapteur, TableauCapteur, MessageLectureInstallation)

        ' Slots 0 to 3 describe the collector, slot 4 is the unit area, and slots 5 to 13 hold
        ' eta0 and a1 to a8. Slot 14 is Kd, 15 to 23 are KT at 10 to 90, and 24 to 32 are KL at 10
        ' to 90.
        Marque_Capteur = TableauCapteur(0)
        Modele_Capteur = TableauCapteur(1)
        Keymark_Capteur = TableauCapteur(2)
        Type_Capteur = TableauCapteur(3)
        Scapt_Uni = TableauCapteur(4)
        Coef_eta0 = TableauCapteur(5)
        Coef_a1 = TableauCapteur(6)
        Coef_a2 = TableauCapteur(7)
        Coef_a3 = TableauCapteur(8)
        Coef_a4 = TableauCapteur(9)
        Coef_a5 = TableauCapteur(10)
        Coef_a6 = TableauCapteur(11)
        Coef_a7 = TableauCapteur(12)
        Coef_a8 = TableauCapteur(13)

        Kd = TableauCapteur(14)
        KT_10 = TableauCapteur(15)
        KT_20 = TableauCapteur(16)
        KT_30 = TableauCapteur(17)
        KT_40 = TableauCapteur(18)
        KT_50 = TableauCapteur(19)
        KT_60 = TableauCapteur(20)
        KT_70 = TableauCapteur(21)
        KT_80 = TableauCapteur(22)
        KT_90 = TableauCapteur(23)

        KL_10 = TableauCapteur(24)
        KL_20 = TableauCapteur(25)
        KL_30 = TableauCapteur(26)
        KL_40 = TableauCapteur(27)
        KL_50 = TableauCapteur(28)
        KL_60 = TableauCapteur(29)
        KL_70 = TableauCapteur(30)
        KL_80 = TableauCapteur(31)
        KL_90 = TableauCapteur(32)

        LabelMarqueCapteur.Text = "Marque : " & Marque_Capteur
        LabelModeleCapteur.Text = "Modele : " & Modele_Capteur
        LabelTypeCapteur.Text = "Type : " & Type_Capteur
        LabelKeymarkCapteur.Text = "Certification : " & Keymark_Capteur
        LabelSurfaceUnit.Text = "Surface unitaire : " & Scapt_Uni & " m²"
    End Sub
#End Region

#Region "Réalisation calculs"
    Private Sub CalculPrincipal_Click(sender As Object, e As EventArgs) Handles CalculPrincipal.Click
        ' The constants must be set first, because CalculClimat divides by Tab_LongMois, closes
        ' months on Tab_FinMois and uses Sigma. The climate step then precedes the other
        ' calculation steps.
        InitialisationConstantes()

        CalculClimat()
        CalculInstallation()
        CalculBesoins()
        CalculSolo()

        Affichage()
    End Sub

    Private Sub InitialisationConstantes()
        CpECS = 1.16 ' Capacité calorifique de l'eau utilisée en sortie du ballon d'ECS en kWh/m3.°C 
        CpET = 1.16 'kWh/m3°C : Capacité calorifique du mélange eau-glycol du réseau solaire 
        ' Stefan-Boltzmann constant, in W/m²K⁴.
        Sigma = 5.67 * 10 ^ (-8)
        ' Ground reflectance used for the whole year.
        Albedo = 0.2

        'Tableau des jours de référence pour chaque mois
        Tab_JourRef(1) = 15
        ' Reference day of year for each month, counted from 1 January. For example, 45 is 14
        ' February (31 + 14).
        Tab_JourRef(2) = 45
        Tab_JourRef(3) = 74
        Tab_JourRef(4) = 105
        Tab_JourRef(5) = 135
        Tab_JourRef(6) = 166
        Tab_JourRef(7) = 196
        Tab_JourRef(8) = 227
        Tab_JourRef(9) = 258
        Tab_JourRef(10) = 288
        Tab_JourRef(11) = 319
        Tab_JourRef(12) = 349

        'Tableau des longueurs de chaque mois
        Tab_LongMois(1) = 31
        ' February is fixed at 28 days, so the year is always 365 days.
        Tab_LongMois(2) = 28
        Tab_LongMois(3) = 31
        Tab_LongMois(4) = 30
        Tab_LongMois(5) = 31
        Tab_LongMois(6) = 30
        Tab_LongMois(7) = 31
        Tab_LongMois(8) = 31
        Tab_LongMois(9) = 30
        Tab_LongMois(10) = 31
        Tab_LongMois(11) = 30
        Tab_LongMois(12) = 31

        ' Cumulative hour count at the end of each month, being 24 times the running day total.
        ' For example, 744 = 31 × 24 and 1416 = 744 + 28 × 24, ending at 8760 for a 365-day year.
        Tab_FinMois(1) = 744
        Tab_FinMois(2) = 1416
        Tab_FinMois(3) = 2160
        Tab_FinMois(4) = 2880
        Tab_FinMois(5) = 3624
        Tab_FinMois(6) = 4344
        Tab_FinMois(7) = 5088
        Tab_FinMois(8) = 5832
        Tab_FinMois(9) = 6552
        Tab_FinMois(10) = 7296
        Tab_FinMois(11) = 8016
        Tab_FinMois(12) = 8760
    End Sub

    ''' <summary>
    ''' One pass over the hourly arrays accumulates sums and closes a month each time the hour index
    ''' reaches Tab_FinMois(J). Temperatures, humidity and pressure are averaged over the month's
    ''' hours. Irradiation and productible totals are divided by 1000. Wind and daytime temperature
    ''' are averaged only over daytime hours.
    ''' </summary>
    Private Sub CalculClimat()

        Dim SumText_, SumRH, SumGHori, SumVVent, SumPatm As Single 'valeurs horaires intermédiaires
        Dim SumGCapt, SumCorrIncid As Single                       'valeurs horaires intermédiaires
        Dim Seuil_IRDiurne As Single                       '300 W/m²
        Dim SumIRDiurne, SumVVentDiurne, SumTextDiurne As Single   'valeurs horaires intermédiaires
        Dim SumProductibleH_T1, SumProductibleH_T2, SumProductibleH_T3 As Single 'variables intermédiaires
        Dim NbHeureDiurne As Single 'variable intermédiaire
        Dim I, J As Integer

        ' An hour counts as daytime when global horizontal irradiance exceeds this many W/m².
        Seuil_IRDiurne = 300
        ' The three productible temperature levels are set before the loop: 26/29/33 when
        ' VariantePiscine is 3, otherwise 50/60/70.
        If VariantePiscine = 3 Then
            T1_Productible = 26
            T2_Productible = 29
            T3_Productible = 33
        Else
            T1_Productible = 50
            T2_Productible = 60
            T3_Productible = 70
        End If

        SumText_ = 0
        SumRH = 0
        SumGHori = 0
        SumVVentDiurne = 0
        SumIRDiurne = 0
        SumVVent = 0
        SumPatm = 0
        SumGCapt = 0
        SumCorrIncid = 0
        SumTextDiurne = 0
        SumProductibleH_T1 = 0
        SumProductibleH_T2 = 0
        SumProductibleH_T3 = 0
        NbHeureDiurne = 0

        J = 1
        ' The month boundaries close January at I = 744, and February then accumulates from I =
        ' 745 to 1416, which is 672 hours or 28 × 24.
        For I = 0 To 8760

            'On cumule les valeurs horaires du mois
            SumText_ = SumText_ + T2m(I)
            SumRH = SumRH + RH(I)
            SumGHori = SumGHori + G(I)
            SumPatm = SumPatm + SP(I)

            ' This call fills GCaptH, GValoH and the three ProductibleH arrays for hour I, so it
            ' must come before they are summed.
            Calcul_GCapt_GValo(I)
            SumGCapt = SumGCapt + GCaptH(I)
            SumCorrIncid = SumCorrIncid + GValoH(I)
            SumProductibleH_T1 = SumProductibleH_T1 + ProductibleH_T1(I)
            SumProductibleH_T2 = SumProductibleH_T2 + ProductibleH_T2(I)
            SumProductibleH_T3 = SumProductibleH_T3 + ProductibleH_T3(I)

            SumVVent = SumVVent + WS10m(I)

            'On teste si c'est le jour
            If G(I) > Seuil_IRDiurne Then
                ' The net long-wave term subtracts black-body emission at air temperature in
                ' kelvin. For example, 20 °C gives 5.67e-8 × 293.15⁴ ≈ 418.7 W/m², which is
                ' removed from IR.
                SumIRDiurne = SumIRDiurne + (IR(I) - Sigma * (T2m(I) + 273.15) ^ 4)
                SumVVentDiurne = SumVVentDiurne + WS10m(I)
                SumTextDiurne = SumTextDiurne + T2m(I)
                NbHeureDiurne = NbHeureDiurne + 1
            End If

            If I = Tab_FinMois(J) Then 'On moyenne tout
                Text_(J) = SumText_ / (Tab_LongMois(J) * 24)
                HR(J) = SumRH / (Tab_LongMois(J) * 24)
                ' Summing hourly W/m² values and dividing by 1000 gives a monthly total in kWh/m².
                GHori(J) = SumGHori / 1000
                GLO(J) = SumIRDiurne / 1000
                ' If a month has no hour above the threshold, wind and daytime temperature fall
                ' back to full-month means, which avoids dividing by zero.
                If NbHeureDiurne > 0 Then
                    VVent(J) = SumVVentDiurne / NbHeureDiurne
                    TextDiurne(J) = SumTextDiurne / NbHeureDiurne
                Else
                    VVent(J) = SumVVent / (Tab_LongMois(J) * 24)
                    TextDiurne(J) = Text_(J)
                End If
                Patm(J) = SumPatm / (Tab_LongMois(J) * 24)
                GCapt(J) = SumGCapt / 1000
                ' The incidence correction is a ratio of monthly sums, weighted by irradiance on
                ' the collector. With no collector irradiance in a month, the Single division
                ' yields NaN or infinity instead of raising an error.
                CorrIncidence(J) = SumCorrIncid / SumGCapt
                Productible_T1(J) = SumProductibleH_T1 / 1000
                Productible_T2(J) = SumProductibleH_T2 / 1000
                Productible_T3(J) = SumProductibleH_T3 / 1000

                ' Every accumulator is reset so the next month starts from zero. After December, J
                ' reaches 13, but the loop ends at 8760, which is December's boundary.
                SumText_ = 0
                SumRH = 0
                SumGHori = 0
                SumVVentDiurne = 0
                SumIRDiurne = 0
                SumVVent = 0
                SumPatm = 0
                SumGCapt = 0
                SumCorrIncid = 0
                SumTextDiurne = 0
                SumProductibleH_T1 = 0
                SumProductibleH_T2 = 0
                SumProductibleH_T3 = 0
                NbHeureDiurne = 0
                J = J + 1
            End If
        Next I

        ' These run only once all 12 monthly values have been set.
        Calcul_TEF()
        Calcul_Emaxi()
    End Sub
#End Region

End Class
