' Les tâches de la fenêtre principale Solo2025Noyau, par ses boutons, et les règles du calcul.
Public Class TestsNoyau
    Inherits AvecFenetre

    ''' <summary>
    ''' Controls.Find searches nested containers too, so grids inside panels are also found.
    ''' </summary>
    Private Function Grille(nom As String) As DataGridView
        Return Ctl(Of DataGridView)(f, nom)
    End Function

    Private Function Cellule(ligne As Integer, colonne As Integer) As Single
        ' Rows 0 to 11 are the months and row 12 is the totals; each value is converted to Single
        ' for arithmetic comparisons.
        Return CSng(Grille("DataGridAffichage").Rows(ligne).Cells(colonne).Value)
    End Function

    Private Function Synthese() As String
        Return Ctl(Of TextBox)(f, "TextBoxData").Text
    End Function

    ' Les quatre lectures par leurs boutons, puis "Calcul Principal".
    Private Sub Calculer(latitude As Single, ParamArray valeurs() As String)
        ' Each read rewrites the input files under fixed names, so every call to Calculer replaces
        ' the inputs of the previous one. In the needs file, block b gives blocs(b) + month/10,
        ' except block 4, which stays at 1 every month.
        Cliquer(f, "LectureFichierInstallation", "OpenFileDialog_FichierInstallation", Installation("calcul.inst", valeurs))
        Cliquer(f, "LectureFichierMeteo", "OpenFileDialog_FichierMeteo", Meteo("calcul.epw", latitude))
        Cliquer(f, "LectureFichierBesoins", "OpenFileDialog_FichierBesoins", Besoins("calcul.ecs", 100, 55, 20, 28, 1, 500, 27))
        Cliquer(f, "SelectionCapteur", "OpenFileDialog_FichierCapteur", Capteur("calcul.capteur"))
        Ctl(Of Button)(f, "CalculPrincipal").PerformClick()
    End Sub

    ''' <summary>
    ''' The expected state at start-up is 13 result rows (12 months plus the totals) and 12 needs
    ''' rows. The weather dialog starts in the Climats folder created by FenetrePrincipale.
    ''' </summary>
    <Test> Sub Demarrage_OuvreLaFenetrePrincipale()
        Assert.AreEqual("SOLO2025 - Noyau de calcul", f.Text)
        Assert.AreEqual(13, Grille("DataGridAffichage").Rows.Count)
        Assert.AreEqual(12, Grille("DataGridBesoins").Rows.Count)
        Assert.IsFalse(Ctl(Of CheckBox)(f, "CalculKTTRNSYS").Visible)
        Assert.That(CType(Lire(f, "OpenFileDialog_FichierMeteo"), FileDialog).InitialDirectory, Does.EndWith("Climats"))
    End Sub

    <Test> Sub LectureInstallation_AfficheEtAffecte()
        Cliquer(f, "LectureFichierInstallation", "OpenFileDialog_FichierInstallation", Installation("a.inst", "VariantePiscine=2", "Inclinaison=45.5"))
        Dim lignes = Ctl(Of TextBox)(f, "TextBoxFichierInstallation").Lines
        ' Index 6 follows the six "!Definition generale" lines, and index 10 is Inclinaison (after
        ' Def_Capteur, NbCapteurs and Azimuth). The value written with a point is shown with the
        ' current culture's decimal separator.
        Assert.AreEqual("!Capteurs", lignes(6))
        Assert.AreEqual("Inclinaison=45" & Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator & "5", lignes(10))
        Assert.AreEqual(2, Lire(f, "VariantePiscine"))
        Assert.AreEqual(45.5!, Lire(f, "Inclinaison"))
        ' With VariantePiscine=2, the test expects these two columns to be white and grey
        ' respectively.
        Assert.AreEqual(Color.White, CType(Lire(f, "DataGridViewTextBoxColumn6"), DataGridViewColumn).DefaultCellStyle.BackColor)
        Assert.AreEqual(Color.Gray, CType(Lire(f, "DataGridViewTextBoxColumn4"), DataGridViewColumn).DefaultCellStyle.BackColor)
    End Sub

    <Test> Sub ModificationInstallation_EcritLes61LignesEtLesRelit()
        Cliquer(f, "LectureFichierInstallation", "OpenFileDialog_FichierInstallation", Installation("b.inst"))
        Dim boite = Ctl(Of TextBox)(f, "TextBoxFichierInstallation")
        Dim lignes = boite.Lines
        ' Index 5 is VariantePiscine. The edited box is written by PriseEnCompteModification and
        ' then read back, which is why the field becomes 3.
        lignes(5) = "VariantePiscine=3"
        boite.Lines = lignes
        Dim sortie = Chemin("b-modifie.inst")
        File.Delete(sortie)
        Cliquer(f, "PriseEnCompteModification", "SaveFileDialog_FichierInstallation", sortie)
        Dim ecrites = File.ReadAllLines(sortie)
        Assert.AreEqual(61, ecrites.Length)
        Assert.AreEqual("VariantePiscine=3", ecrites(5))
        Assert.AreEqual(3, Lire(f, "VariantePiscine"))
        Assert.AreEqual(Color.Gray, CType(Lire(f, "DataGridViewTextBoxColumn2"), DataGridViewColumn).DefaultCellStyle.BackColor)
        ' Une ligne ajoutée est écrite elle aussi ; une boîte vidée donne un fichier vide.
        Dim ajout = Chemin("b-ajout.inst"), vide = Chemin("b-vide.inst")
        File.Delete(ajout) : File.Delete(vide)
        ' The expected "!Fin" at index 61 means the box text ends with a line break, so the
        ' appended text becomes a 62nd line and is written too.
        boite.AppendText("!Fin" & vbCrLf)
        Cliquer(f, "PriseEnCompteModification", "SaveFileDialog_FichierInstallation", ajout)
        Assert.AreEqual("!Fin", File.ReadAllLines(ajout)(61))
        boite.Clear()
        Cliquer(f, "PriseEnCompteModification", "SaveFileDialog_FichierInstallation", vide)
        ' A cleared box gives a zero-byte file, not a file with one empty line.
        Assert.AreEqual(0, New FileInfo(vide).Length)
    End Sub

    <Test> Sub LectureMeteo_AfficheLaPositionEtRemplitLesHeures()
        ' Meteo writes latitude 45 and longitude 5.5 in the LOCATION line.
        Cliquer(f, "LectureFichierMeteo", "OpenFileDialog_FichierMeteo", Meteo("nord.epw", 45))
        Assert.AreEqual("Latitude : 45  Hémisphère Nord", Ctl(Of Label)(f, "LabelLatitude").Text)
        StringAssert.StartsWith("Longitude : 5", Ctl(Of Label)(f, "LabelLongitude").Text)
        StringAssert.EndsWith("Est du méridien de Greenwitch", Ctl(Of Label)(f, "LabelLongitude").Text)
        Dim g = CType(Lire(f, "G"), Single())
        ' Hour 0 is midnight on day 1, where sinH is negative, so Meteo writes 0 for the
        ' irradiance.
        Assert.AreEqual(0, g(0))
        ' Index 8748 is noon on day 365. The declination is about -23 degrees, so sinH ≈
        ' 0.707×(-0.39) + 0.707×0.92 ≈ 0.37 and g ≈ 350 > 100.
        Assert.Greater(g(8760 - 12), 100)
        ' 3.0 is field 21 of each EPW hour, the wind speed.
        Assert.AreEqual(3.0!, CType(Lire(f, "WS10m"), Single())(8759))
    End Sub

    <Test> Sub LectureBesoins_AfficheDouzeMoisSurSeptColonnes()
        Cliquer(f, "LectureFichierBesoins", "OpenFileDialog_FichierBesoins", Besoins("c.ecs", 100, 55, 20, 28, 1, 500, 27))
        Dim g = Grille("DataGridBesoins")
        ' Row 11 is month 12. Each block then reads blocs(b) + 1.2, except the constant block 4
        ' (1), and row 0 of the first block gives 100 + 0.1.
        Assert.AreEqual(12, g.Rows(11).Cells(0).Value)
        Assert.AreEqual(New Single() {101.2!, 56.2!, 21.2!, 29.2!, 1, 501.2!, 28.2!}, Enumerable.Range(1, 7).Select(Function(c) CSng(g.Rows(11).Cells(c).Value)).ToArray())
        Assert.AreEqual(100.1!, g.Rows(0).Cells(1).Value)
    End Sub

    <Test> Sub ModificationBesoins_EcritLeFichierDeLaGrille()
        Dim lu = Besoins("d.ecs", 100, 55, 20, 28, 1, 500, 27)
        Cliquer(f, "LectureFichierBesoins", "OpenFileDialog_FichierBesoins", lu)
        Dim inchange = Chemin("d-inchange.ecs"), modifie = Chemin("d-modifie.ecs")
        File.Delete(inchange) : File.Delete(modifie)
        ' Saving the grid unchanged must give back the 93 lines: 7 "!Bloc" lines, 2 "!Suite" lines
        ' and 84 values.
        Cliquer(f, "PriseEncompteModificationBesoins", "SaveFileDialog_FichierBesoins", inchange)
        Grille("DataGridBesoins").Rows(11).Cells(1).Value = "250"
        Cliquer(f, "PriseEncompteModificationBesoins", "SaveFileDialog_FichierBesoins", modifie)
        ' Only the value lines are kept, in file order, so index 0 to 11 are the months of the
        ' first block.
        Dim valeurs = Function(c As String) File.ReadAllLines(c).Where(Function(l) Not l.StartsWith("!")).Select(Function(l) CSng(l)).ToArray()
        Assert.AreEqual(93, File.ReadAllLines(inchange).Length)
        Assert.AreEqual(valeurs(lu), valeurs(inchange))
        ' Cell (11, 1) of the grid, December of the first block, becomes the 12th value; the next
        ' assertion checks that every other value is unchanged.
        Assert.AreEqual(250, valeurs(modifie)(11))
        Assert.AreEqual(valeurs(lu).Skip(12), valeurs(modifie).Skip(12))
    End Sub

    <Test> Sub SelectionCapteur_AfficheSesCaracteristiques()
        Cliquer(f, "SelectionCapteur", "OpenFileDialog_FichierCapteur", Capteur("e.capteur"))
        Assert.AreEqual("Marque : Marque A", Ctl(Of Label)(f, "LabelMarqueCapteur").Text)
        Assert.AreEqual("Modele : Modele B", Ctl(Of Label)(f, "LabelModeleCapteur").Text)
        Assert.AreEqual("Certification : Keymark 011", Ctl(Of Label)(f, "LabelKeymarkCapteur").Text)
        ' Concatenating 2.5! formats it with the current culture, as the label is expected to do.
        Assert.AreEqual("Surface unitaire : " & 2.5! & " m²", Ctl(Of Label)(f, "LabelSurfaceUnit").Text)
        Assert.AreEqual(3.2!, Lire(f, "Coef_a1"))
        ' 0.6 is the last non-zero value of the first run of factors in Capteur's line list.
        Assert.AreEqual(0.6!, Lire(f, "KL_80"))
    End Sub

    <Test> Sub CalculPrincipal_RemplitLeTableauEtLeResume()
        ' The defaults leave all three variants at 0, hence VarianteCalcul 0. The expected Scapt
        ' of 50 m² is 20 collectors times the 2.5 m² of the collector file, not the Scapt_Uni=2 of
        ' the installation file.
        Calculer(45)
        Assert.AreEqual("TOTAL", Grille("DataGridAffichage").Rows(12).Cells(0).Value)
        For mois = 0 To 11
            Assert.AreEqual(mois + 1, Grille("DataGridAffichage").Rows(mois).Cells(0).Value)
            Assert.That(Cellule(mois, 14), [Is].InRange(0.01, 1), "FSAV du mois " & mois + 1)
        Next
        Assert.Greater(Cellule(12, 13), 1000)
        StringAssert.Contains("VarianteCalcul =0" & vbCrLf, Synthese())
        StringAssert.Contains("Scapt =50 m²", Synthese())
    End Sub

    ' FSAV de chaque mois et du total : l'énergie solaire utile rapportée aux besoins (colonnes
    ' arrondies par défaut).
    <Test> Sub CalculPrincipal_FSAVEtLigneDesTotaux()
        ' Def_Bouclage=3 makes the loop needs equal to the DHW needs (factor 1 in
        ' CalculPrincipal_DefinitionsDuBouclage), hence column 12 ≈ column 9. VarianteBouclage=1
        ' still gives code 0.
        Calculer(45, "VarianteBouclage=1", "Def_Bouclage=3")
        Dim somme = Function(c As Integer) Enumerable.Range(0, 12).Sum(Function(m) Cellule(m, c))
        For m = 0 To 11
            ' Columns are rounded down, so the ratio of the displayed values may differ from the
            ' displayed FSAV by about 0.01.
            Assert.AreEqual(Cellule(m, 13) / (Cellule(m, 9) + Cellule(m, 12)), Cellule(m, 14), 0.011, "mois " & m + 1)
        Next
        ' Each of the 12 monthly cells loses less than 1 by rounding down, so a total can differ
        ' from their sum by up to 12.
        Assert.AreEqual(somme(9), Cellule(12, 9), 12)
        Assert.AreEqual(somme(13), Cellule(12, 13), 12)
        Assert.AreEqual(Cellule(12, 13) / (Cellule(12, 9) + Cellule(12, 12)), Cellule(12, 14), 0.011)
        Assert.AreEqual(Cellule(12, 9), Cellule(12, 12), 1)
        StringAssert.Contains("VarianteCalcul =0" & vbCrLf, Synthese())
    End Sub

    ' Le code de CalculSolo : piscine en centaines, stockage en dizaines, bouclage en unités, le
    ' bouclage 1 compté comme 0. Chaque code remplit le tableau par son propre calcul : seuls 012,
    ' 111, 112 et 212 reprennent celui de 010, 110, 110 et 210.
    <Test> Sub CalculPrincipal_CodesDeVariante()
        Dim esu As New Dictionary(Of Integer, Single)
        ' The digits of each code give the three variants: 113 means piscine 1, stockage 1,
        ' bouclage 3.
        For Each code In {0, 2, 3, 10, 12, 13, 100, 102, 103, 110, 111, 112, 113, 200, 202, 203, 210, 212, 213, 300}
            Calculer(45, "VariantePiscine=" & code \ 100, "VarianteStockage=" & code \ 10 Mod 10, "VarianteBouclage=" & code Mod 10)
            ' 111 is reported as 110, because loop variant 1 counts as 0.
            StringAssert.Contains("VarianteCalcul =" & If(code = 111, 110, code) & vbCrLf, Synthese(), "code " & code)
            Assert.That(Cellule(12, 14), [Is].InRange(0.01, 1), "FSAV du code " & code)
            esu(code) = Cellule(12, 13)
        Next
        ' The 20 codes repeat only four results (012 = 010, 111 = 110, 112 = 110, 212 = 210),
        ' leaving 20 − 4 = 16 distinct totals.
        Assert.AreEqual(16, esu.Values.Distinct().Count())
        Assert.AreEqual({esu(10), esu(110), esu(110), esu(210)}, {esu(12), esu(111), esu(112), esu(212)})
    End Sub

    ' KEch_ET : 50 W/K (échangeur immergé) ou 100 W/K (externe) par m² de capteur pour la
    ' définition 0, la valeur saisie pour la définition 1.
    <Test> Sub CalculPrincipal_EchangeurDuStockageET()
        Calculer(45, "VarianteStockage=1", "VarianteStockageET=0", "DefET_EchImm=0")
        ' Definition 0 gives 50 W/K × 50 m² = 2500 W/K for the immersed exchanger. The external
        ' exchanger further down gives 100 × 50 = 5000 W/K.
        StringAssert.Contains("KEch_ET =2500 W/K", Synthese())
        Dim defaut = Enumerable.Range(0, 12).Select(Function(m) Cellule(m, 14)).ToArray()
        Calculer(45, "VarianteStockage=1", "VarianteStockageET=0", "DefET_EchImm=1", "ET_KEchImmSpe=150")
        StringAssert.Contains("KEch_ET =150 W/K", Synthese())
        StringAssert.Contains("VarianteCalcul =10" & vbCrLf, Synthese())
        ' Changing only KEch_ET from 2500 to 150 must change the monthly fractions.
        Assert.AreNotEqual(defaut, Enumerable.Range(0, 12).Select(Function(m) Cellule(m, 14)).ToArray())
        Calculer(45, "VarianteStockage=1", "VarianteStockageET=1", "DefET_EchExt=0")
        StringAssert.Contains("KEch_ET =5000 W/K", Synthese())
        Calculer(45, "VarianteStockage=1", "VarianteStockageET=1", "DefET_EchExt=1", "ET_KEchExtSpe=80")
        StringAssert.Contains("KEch_ET =80 W/K", Synthese())
    End Sub

    ' Décembre, échangeur immergé de 150 W/K : les passes sans échangeur de 013 et 113 repartent
    ' des écarts à TEF sans son décalage ; 110 corrige FECS par un polynôme de sa propre fraction.
    <Test> Sub CalculPrincipal_PassesAvecEtSansEchangeur()
        ' Each pair is a code and its expected FECS value. Index 12 is December, as in the monthly
        ' arrays indexed 1 to 12, compared to within 0.0001.
        For Each attendu In {(13, 0.37189!), (110, 0.77534!), (113, 0.41107!)}
            Calculer(45, "VarianteStockage=1", "VarianteStockageET=0", "DefET_EchImm=1", "ET_KEchImmSpe=150", "VarianteBouclage=" & attendu.Item1 Mod 10,
                     "Def_Bouclage=3", "VariantePiscine=" & attendu.Item1 \ 100)
            StringAssert.Contains("VarianteCalcul =" & attendu.Item1 & vbCrLf, Synthese())
            Assert.AreEqual(attendu.Item2, CType(Lire(f, "FECS"), Single())(12), 0.0001, "code " & attendu.Item1)
        Next
    End Sub

    ' Besoins annuels de bouclage selon Def_Bouclage : débit, longueur, ou 0.5, 1 et 1.5 fois l'ECS.
    <Test> Sub CalculPrincipal_DefinitionsDuBouclage()
        ' The inputs are the template defaults Bouclage_Debit=500, Bouclage_DT=5,
        ' Bouclage_Long=200 and Bouclage_KL=0.2, which give 25404 and 12264. Definitions 2 to 4
        ' are factors applied to the total DHW needs in column 9.
        Dim attendus() = {1.16 * 500 * 5 * 0.024 * 365, 200 * 0.2 * 35 * 0.024 * 365, 0.5, 1.0, 1.5}
        For definition = 0 To 4
            Calculer(45, "VarianteBouclage=2", "Def_Bouclage=" & definition)
            Dim attendu = If(definition < 2, attendus(definition), attendus(definition) * Cellule(12, 9))
            ' The tolerance of 12 absorbs the rounding down of the 12 monthly cells.
            Assert.AreEqual(attendu, Cellule(12, 12), 12, "Def_Bouclage=" & definition)
        Next
    End Sub

    ' Au sud, l'étiquette le dit et Emaxi est plus faible en juin qu'en décembre.
    <Test> Sub CalculPrincipal_HemisphereSud()
        Calculer(-45)
        Assert.AreEqual("Latitude : -45  Hémisphère Sud", Ctl(Of Label)(f, "LabelLatitude").Text)
        ' ToArray copies the southern values, so the comparison uses the first run whatever the
        ' second run does to the array.
        Dim sud = CType(Lire(f, "Emaxi"), Single()).ToArray()
        Calculer(45)
        Dim nord = CType(Lire(f, "Emaxi"), Single())
        Assert.Less(sud(6), sud(12))
        Assert.Greater(nord(6), nord(12))
        ' Index 6 is June and index 12 is December. Meteo's sun is symmetric in latitude, so June
        ' in the north and December in the south differ by at most 30.
        Assert.AreEqual(nord(6), sud(12), 30)
    End Sub

    Private Function BesoinPiscine(ParamArray valeurs() As String) As Single
        ' The pool variant is placed first, and each call rewrites all four inputs before
        ' returning the total pool needs (row 12, column 10).
        Calculer(45, {"VariantePiscine=3"}.Concat(valeurs).ToArray())
        StringAssert.Contains("VarianteCalcul =300" & vbCrLf, Synthese())
        Return Cellule(12, 10)
    End Function

    ' Bassin découvert (météo du mois, apport solaire) ou couvert (Piscine_TempInt, 65 %, sans soleil).
    <Test> Sub CalculPrincipal_PiscineCouverteOuDecouverte()
        Dim decouvert = BesoinPiscine("Piscine_Situation=0")
        Dim decouvertTempInt = BesoinPiscine("Piscine_Situation=0", "Piscine_TempInt=20")
        Dim couvert = BesoinPiscine("Piscine_Situation=1")
        Dim couvertTempInt = BesoinPiscine("Piscine_Situation=1", "Piscine_TempInt=20")
        Assert.Greater(decouvert, 0)
        Assert.Greater(couvert, 0)
        Assert.AreNotEqual(decouvert, couvert)
        ' The indoor temperature has no effect on an uncovered pool, while lowering it to 20 must
        ' raise the needs of a covered one.
        Assert.AreEqual(decouvert, decouvertTempInt)
        Assert.Greater(couvertTempInt, couvert)
        ' This check reads the last run, the covered pool at 20.
        Assert.That(Cellule(12, 14), [Is].InRange(0.01, 1))
    End Sub

    ' Def_Piscine = 1 : les besoins des bassins sont ceux du fichier des besoins.
    <Test> Sub CalculPrincipal_BesoinsPiscineDuFichier()
        Calculer(45, "VariantePiscine=2", "Def_Piscine=1")
        For m = 0 To 11
            ' Block 5 of the needs file is 500 + month/10; Int matches the columns rounded down,
            ' so December gives 501.
            Assert.AreEqual(Int(500 + (m + 1) / 10.0!), Cellule(m, 10))
        Next
    End Sub
End Class
