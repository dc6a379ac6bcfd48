' Les tâches de la fenêtre principale Solo2025Noyau, par ses boutons, et les règles du calcul.
Public Class TestsNoyau
    Private f As Form

    <SetUp> Sub Ouvrir()
        f = FenetrePrincipale()
    End Sub

    <TearDown> Sub Fermer()
        For Each o In Application.OpenForms.Cast(Of Form).ToArray() : o.Dispose() : Next
    End Sub

    <Test> Sub Demarrage_OuvreLaFenetrePrincipale()
        Assert.AreEqual("SOLO2025 - Noyau de calcul", f.Text)
        Assert.AreEqual(13, Ctl(Of DataGridView)(f, "DataGridAffichage").Rows.Count)
        Assert.AreEqual(12, Ctl(Of DataGridView)(f, "DataGridBesoins").Rows.Count)
        Assert.IsFalse(Ctl(Of CheckBox)(f, "CalculKTTRNSYS").Visible)
        Assert.That(CType(Lire(f, "OpenFileDialog_FichierMeteo"), FileDialog).InitialDirectory, Does.EndWith("Climats"))
    End Sub

    <Test> Sub LectureInstallation_AfficheEtAffecte()
        Cliquer(f, "LectureFichierInstallation", "OpenFileDialog_FichierInstallation", Installation("a.inst", "VariantePiscine=2", "Inclinaison=45.5"))
        Dim lignes = Ctl(Of TextBox)(f, "TextBoxFichierInstallation").Lines
        Assert.AreEqual("Inclinaison=45" & Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator & "5", lignes(10))
        Assert.AreEqual(2, Lire(f, "VariantePiscine"))
        Assert.AreEqual(45.5!, Lire(f, "Inclinaison"))
        Assert.AreEqual(Color.White, CType(Lire(f, "DataGridViewTextBoxColumn6"), DataGridViewColumn).DefaultCellStyle.BackColor)
    End Sub
End Class
