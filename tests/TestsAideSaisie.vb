' L'aide à la saisie d'une installation, ouverte par le bouton de la fenêtre principale.
Public Class TestsAideSaisie
    Inherits AvecFenetre

    ''' <summary>
    ''' Clicking AideSaisie and pumping messages with DoEvents makes the window appear in OpenForms;
    ''' Single then finds it by its title and throws if none or more than one such window is open.
    ''' </summary>
    Private Function OuvrirAide() As Form
        Ctl(Of Button)(f, "AideSaisie").PerformClick()
        Application.DoEvents()
        Return Application.OpenForms.Cast(Of Form).Single(Function(o) o.Text = "Aide à la Saisie d'une Installation")
    End Function

    ''' <summary>
    ''' Two variant choices are saved through the dialog that Cliquer answers, and the saved file is
    ''' then read back by the main window. A window opened afterwards is a new instance that starts
    ''' again from variant 0, so only the file carries the choices.
    ''' </summary>
    <Test> Sub FermerEtEnregistrer_EcritUneInstallationQueLaLectureReprend()
        Dim aide = OuvrirAide()
        Ctl(Of RadioButton)(aide, "RadioButtonVariantePiscine2").Checked = True
        Ctl(Of RadioButton)(aide, "RadioButtonVarianteBouclage2").Checked = True
        Dim fichier = Chemin("aide.inst")
        ' Deleting first ensures the later checks only see a file written by this run.
        File.Delete(fichier)
        Cliquer(aide, "FermeEnregistre", "SaveFileDialog_Enregistrer", fichier)
        ' Lets the queued close messages run before the disposal and visibility checks.
        Application.DoEvents()
        Assert.AreEqual(61, File.ReadAllLines(fichier).Length)
        Assert.IsTrue(aide.IsDisposed)
        Assert.IsTrue(f.Visible)
        Dim nouvelle = OuvrirAide()
        Assert.AreNotSame(aide, nouvelle)
        Assert.IsTrue(Ctl(Of RadioButton)(nouvelle, "RadioButtonVariantePiscine0").Checked)
        Cliquer(f, "LectureFichierInstallation", "OpenFileDialog_FichierInstallation", fichier)
        Assert.AreEqual(2, Lire(f, "VariantePiscine"))
        Assert.AreEqual(2, Lire(f, "VarianteBouclage"))
        ' Only non-empty lines are counted, so a trailing empty line in the box does not change
        ' the expected 61.
        Assert.AreEqual(61, Ctl(Of TextBox)(f, "TextBoxFichierInstallation").Lines.Count(Function(l) l <> ""))
    End Sub

    ' Les choix de variantes et les valeurs saisies arrivent dans le fichier sous leurs clés.
    <Test> Sub FermerEtEnregistrer_ChoixEtValeursSousLeursCles()
        Dim aide = OuvrirAide()
        ' Each button name ends with the value that is expected after "=" under its key, for
        ' example RadioButtonDef_Bouclage3 gives Def_Bouclage=3.
        For Each bouton In {"RadioButtonVarianteStockage1", "RadioButtonVarianteStockageET0", "RadioButtonDefET_EchImm1", "RadioButtonDef_Bouclage3",
                            "RadioButtonDef_Capteur1", "RadioButtonStock_Situation1", "RadioButtonVariantePiscine3", "RadioButtonPiscine_Echangeur1"}
            Ctl(Of RadioButton)(aide, bouton).Checked = True
        Next
        Ctl(Of TextBox)(aide, "TextBoxET_KEchImmSpe").Text = "150"
        ' This box's name differs from its key: it is written as NbCapteurs.
        Ctl(Of TextBox)(aide, "TextBoxNbCapteur").Text = "12"
        Ctl(Of TextBox)(aide, "TextBoxPiscine_PuissEchSpe").Text = "80"
        Dim fichier = Chemin("aide-choix.inst")
        File.Delete(fichier)
        Cliquer(aide, "FermeEnregistre", "SaveFileDialog_Enregistrer", fichier)
        Dim lignes = File.ReadAllLines(fichier)
        For Each attendu In {"VarianteStockage=1", "VarianteStockageET=0", "DefET_EchImm=1", "ET_KEchImmSpe=150", "Def_Bouclage=3", "Def_Capteur=1",
                             "NbCapteurs=12", "Stock_Situation=1", "VariantePiscine=3", "Piscine_Echangeur=1", "Piscine_PuissEchSpe=80"}
            CollectionAssert.Contains(lignes, attendu)
        Next
        ' The file keeps the key order of Aide.Installation, where index 5 (0 "!Definition
        ' generale", then 1 to 5 the variants) is VariantePiscine and index 60 is the last of the
        ' 61 lines.
        Assert.AreEqual("VariantePiscine=3", lignes(5))
        Assert.AreEqual("Piscine_PuissEchSpe=80", lignes(60))
    End Sub

    ' Sous une culture à virgule décimale, un point saisi est lu comme la virgule.
    <Test> Sub FermerEtEnregistrer_PointDecimalSousUneCultureAVirgule()
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' The thread culture is changed for this test only and is restored in Finally, so later
        ' tests do not run under fr-FR.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("fr-FR")
        Try
            Dim aide = OuvrirAide()
            Ctl(Of TextBox)(aide, "TextBoxInclinaison").Text = "32.5"
            Dim fichier = Chemin("aide-point.inst")
            File.Delete(fichier)
            Cliquer(aide, "FermeEnregistre", "SaveFileDialog_Enregistrer", fichier)
            ' The text typed with a point is written with the comma of fr-FR.
            CollectionAssert.Contains(File.ReadAllLines(fichier), "Inclinaison=32,5")
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub
End Class
