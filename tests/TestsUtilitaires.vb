' Le module public Utilitaires, appelé comme le ferait un programme, et les règles des lecteurs.
Public Class TestsUtilitaires
    ''' <summary>
    ''' Each routine writes its status here by reference, and the field is shared by the calls
    ''' within a test.
    ''' </summary>
    Private message As String
    ''' <summary>
    ''' Expected strings are built with the machine's separator, so they hold under any culture.
    ''' </summary>
    Private ReadOnly sep As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator

    <Test> Sub LectureFichierTexte_TableauEtEntete()
        Dim fichier = Ecrire("texte.txt", {"ligne passee", "A;B,C", "1" & vbTab & "2;3", "4,5,6"})
        Dim tableau(5, 5) As String, entete(5) As String, lignes, colonnes As Integer
        ' The last argument skips the first line. Semicolon, comma and tab all split fields, and
        ' the test expects 2 data rows and colonnes 2 for three fields.
        LectureFichierTexte(fichier, tableau, entete, lignes, colonnes, message, 1)
        Assert.AreEqual("OK", message)
        Assert.AreEqual(2, lignes)
        Assert.AreEqual(2, colonnes)
        Assert.AreEqual({"A", "B", "C"}, entete.Take(3))
        Assert.AreEqual({"1", "2", "3", "4", "5", "6"}, {tableau(0, 0), tableau(0, 1), tableau(0, 2), tableau(1, 0), tableau(1, 1), tableau(1, 2)})
    End Sub

    ' Fichier météo tabulé : en-tête "ville, latitude", puis les heures 0 à 8760.
    Private Function MeteoTabulee(nom As String, latitude As String, heures As Integer, Optional heureFausse As Integer = -1, Optional tempExt As Integer = 10) As String
        Dim lignes As New List(Of String) From {"Ville" & vbTab & latitude}
        For h = 0 To heures - 1
            ' Each hour has 7 tab-separated fields; at heureFausse the hour field is 0 instead of
            ' h.
            lignes.Add(String.Join(vbTab, If(h = heureFausse, 0, h), h \ 24, 500, 100, tempExt, 70, 12))
        Next
        Return Ecrire(nom, lignes.ToArray())
    End Function

    Private Function LireMeteo(fichier As String) As Single()
        Dim ville As String = Nothing, latitude, moyenne, total As Single, lignes, colonnes As Integer
        ' The table has room for 8761 data lines; the five results are returned together as
        ' Single.
        Dim tableau(8762, 7) As String, entete(7) As String
        LectureFichierMeteo(fichier, ville, latitude, moyenne, total, tableau, entete, lignes, colonnes, message)
        Return {latitude, moyenne, total, lignes, colonnes}
    End Function

    <Test> Sub LectureFichierMeteo_LitLesHeuresEtLesCumule()
        Dim r = LireMeteo(MeteoTabulee("meteo.txt", "45" & sep & "5", 8761))
        Assert.AreEqual("OK", message)
        ' The expected total is 8761 × 500 / 1000 = 4380.5, the mean is the constant 10 of
        ' tempExt, and colonnes is 6 for 7 fields.
        Assert.AreEqual({45.5!, 10, 8761 * 500 / 1000.0!, 8761, 6}, r)
    End Sub

    ' Le dernier défaut trouvé donne le message.
    <Test> Sub LectureFichierMeteo_Controles()
        ' Each file carries one fault: too few hours, latitude 20, hour 300 written as 0,
        ' temperature 40, or no file at all.
        LireMeteo(MeteoTabulee("meteo-courte.txt", "45", 100))
        Assert.AreEqual("NombreLigneInsuffisant", message)
        LireMeteo(MeteoTabulee("meteo-latitude.txt", "20", 8761))
        Assert.AreEqual("ErreurLatitude", message)
        LireMeteo(MeteoTabulee("meteo-heure.txt", "45", 8761, 300))
        Assert.AreEqual("ErreurSurColonneHeure", message)
        LireMeteo(MeteoTabulee("meteo-chaude.txt", "45", 8761, tempExt:=40))
        Assert.AreEqual("ErreurSurColonneTempExt", message)
        LireMeteo(Chemin("absent.txt"))
        Assert.AreEqual("ErreurFichier", message)
    End Sub

    <Test> Sub FichierAbsent_MessageDesLecteurs()
        Dim absent = Chemin("absent.inst"), tableau(120, 3) As String, valeurs(12) As Single
        ' Each reader is expected to report a missing file with the same "does not exist." text
        ' after the path.
        LectureFichierInstallation(absent, 61, tableau, message)
        Assert.AreEqual(absent & " does not exist.", message)
        ' Resetting the message makes sure each check sees text from its own call.
        message = ""
        LectureFichierBesoins(absent, valeurs, valeurs, valeurs, valeurs, valeurs, valeurs, valeurs, 0, message)
        Assert.AreEqual(absent & " does not exist.", message)
        message = ""
        LectureFichierCapteur(absent, New String(34) {}, message)
        Assert.AreEqual(absent & " does not exist.", message)
    End Sub

    ' Lignes "!" gardées entières, lignes "cle=valeur" coupées, point ou virgule décimale.
    <Test> Sub LectureFichierInstallation_CommentairesDonneesEtDecimales()
        Dim tableau(120, 3) As String
        ' NbreLigne 3 stops the read before "Nb=3", so row 3 stays Nothing. The "!" line keeps its
        ' "=" inside column 1, and comma and point both come out with the current separator.
        LectureFichierInstallation(Ecrire("regles.inst", {"!Commentaire a=1", "Coef=0,015", "Long=2.5", "Nb=3"}), 3, tableau, message)
        Assert.AreEqual("OK", message)
        Assert.AreEqual({"Comment", "!Commentaire a=1", ""}, {tableau(0, 0), tableau(0, 1), tableau(0, 2)})
        Assert.AreEqual({"Data", "Coef", "0" & sep & "015"}, {tableau(1, 0), tableau(1, 1), tableau(1, 2)})
        Assert.AreEqual("2" & sep & "5", tableau(2, 2))
        Assert.IsNull(tableau(3, 0), "lecture arrêtée à NbreLigne")
    End Sub

    ' Chacun des sept blocs de 12 valeurs va dans son tableau, mois 1 à 12.
    <Test> Sub LectureFichierBesoins_SeptBlocs()
        ' Each block gets an array of 13, where index 0 stays 0 and months go from 1 to 12.
        Dim t = Enumerable.Range(0, 7).Select(Function(i) New Single(12) {}).ToArray()
        Dim lignes As Integer
        LectureFichierBesoins(Besoins("regles.ecs", 100, 55, 20, 28, 1, 500, 27), t(0), t(1), t(2), t(3), t(4), t(5), t(6), lignes, message)
        Assert.AreEqual(93, lignes)
        Assert.AreEqual({100.1!, 55.1!, 20.1!, 28.1!, 1, 500.1!, 27.1!}, t.Select(Function(b) b(1)))
        Assert.AreEqual({101.2!, 56.2!, 21.2!, 29.2!, 1, 501.2!, 28.2!}, t.Select(Function(b) b(12)))
        Assert.AreEqual(0, t(0)(0))
    End Sub

    <Test> Sub ChercherRemplacerFichierTexte_EcritLeFichierModifie()
        Dim sortie = Chemin("remplace.txt")
        ' The search ignores case, so "ABC" is replaced too.
        ChercherRemplacerFichierTexte(Ecrire("cherche.txt", {"abc ABC", "xyz"}), sortie, "abc", "Q", message)
        Assert.AreEqual({"Q Q", "xyz"}, File.ReadAllLines(sortie))
        ' Str puts a leading space before a positive number; the expected count is 1 for the one
        ' changed line with two replacements.
        Assert.AreEqual(Str(1) & " changements dans " & Str(2) & " lignes lues", message)
    End Sub

    <Test> Sub FichierBinaire_SauveEtRelit()
        Dim tableau(,) As String = {{"a", "b"}, {"c", "d"}}, entete() As String = {"X", "Y"}
        Dim fichier = Chemin("tableau.bin")
        ' 2 rows and 1 as the last column index, that is two columns.
        SauveFichierBinaire(fichier, tableau, entete, 2, 1, message)
        Dim lu(1, 1) As String, enteteLue(1) As String, lignes, colonnes As Integer
        LectureFichierBinaire(fichier, lu, enteteLue, lignes, colonnes, message)
        Assert.AreEqual("OK", message)
        Assert.AreEqual(tableau, lu)
        Assert.AreEqual(entete, enteteLue)
        Assert.AreEqual({2, 1}, {lignes, colonnes})
    End Sub

    ' Disposition typée : texte, deux entiers, deux réels, texte, entier, puis des réels.
    <Test> Sub FichierBinaire2_SauveEtRelitLesTypes()
        ' Real values use ToString, so they follow the current culture like the reader.
        Dim tableau(,) As String = {{"Paris", "1", "2", 1.5.ToString(), "-3", "x", "7", 0.25.ToString()}}
        Dim entete = Enumerable.Range(0, 8).Select(Function(i) "C" & i).ToArray()
        Dim fichier = Chemin("tableau2.bin")
        SauveFichierBinaire2(fichier, tableau, entete, 1, 7, message)
        Dim lu(0, 7) As String, enteteLue(7) As String, lignes, colonnes As Integer
        LectureFichierBinaire2(fichier, lu, enteteLue, lignes, colonnes, message)
        Assert.AreEqual("OK", message)
        Assert.AreEqual(tableau, lu)
        ' The file starts with the row count 1 and the last column index 7, each as four
        ' little-endian bytes.
        Assert.AreEqual(New Byte() {1, 0, 0, 0, 7, 0, 0, 0}, File.ReadAllBytes(fichier).Take(8))
        ' Cutting the file to 30 bytes must give "Fichier non conforme" rather than an exception.
        File.WriteAllBytes(fichier, File.ReadAllBytes(fichier).Take(30).ToArray())
        LectureFichierBinaire2(fichier, lu, enteteLue, lignes, colonnes, message)
        Assert.AreEqual("Fichier non conforme", message)
    End Sub

    <Test> Sub CaptureImage_EcritLImageDuControle()
        Using bouton As New Button With {.Text = "Capture", .Size = New Size(80, 30)}
            Dim fichier = Chemin("capture.img")
            File.Delete(fichier)
            ' The button is never shown, yet a non-empty image is expected.
            CaptureImage(bouton, fichier)
            Assert.Greater(New FileInfo(fichier).Length, 0)
        End Using
    End Sub

    <Test> Sub ValidationSaisie_AccepteUneValeurDansLesBornes()
        ' 12.5.ToString uses the current separator, and success leaves the message empty.
        Assert.IsTrue(ValidationSaisie(12.5.ToString(), message, 0, 100))
        Assert.AreEqual("", message)
        Assert.IsTrue(ValidationSaisieEntier("12", message, 0, 100))
    End Sub

    <Test> Sub ValidationSaisie_Refus()
        Assert.IsFalse(ValidationSaisie("", message, 0, 100))
        Assert.AreEqual("Une valeur est requise.", message)
        Assert.IsFalse(ValidationSaisie("abc", message, 0, 100))
        Assert.AreEqual("La valeur saisie n'est pas une valeur numérique correcte.", message)
        ' The messages cite the given bounds: -1 is below 0, 200 is above 100, and 2.5 is refused
        ' as an integer.
        Assert.IsFalse(ValidationSaisie("-1", message, 0, 100))
        Assert.AreEqual("La valeur saisie doit être supérieure à 0.", message)
        Assert.IsFalse(ValidationSaisie("200", message, 0, 100))
        Assert.AreEqual("La valeur saisie doit être inférieure à 100.", message)
        Assert.IsFalse(ValidationSaisieEntier(2.5.ToString(), message, 0, 100))
        Assert.AreEqual("La valeur saisie doit être une valeur entière.", message)
    End Sub
End Class
