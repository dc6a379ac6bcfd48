Imports System.Globalization
Imports System.Reflection

' Outils des tests : la fenêtre principale créée comme au démarrage du programme, la lecture des
' membres privés, la réponse aux boîtes de dialogue de fichier, et les fichiers d'entrée écrits
' par les tests eux-mêmes.
<Assembly: Apartment(Threading.ApartmentState.STA)>
Friend Module Aide
    Private Const Tous As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.DeclaredOnly
    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

    ' Crée la fenêtre principale comme My.MyApplication.OnCreateMainForm, puis l'affiche (Load),
    ' depuis le dossier des essais, qui tient les quatre dossiers où s'ouvrent ses boîtes de dialogue.
    Function FenetrePrincipale() As Form
        Directory.SetCurrentDirectory(Directory.CreateDirectory(Chemin("")).FullName)
        For Each d In {"Installations", "BesoinsECS", "Climats", "Capteurs"} : Directory.CreateDirectory(d) : Next
        Dim typeApp = GetType(Solo2025Noyau).Assembly.GetType("Solo2025.My.MyApplication")
        Dim app = Activator.CreateInstance(typeApp, True)
        typeApp.GetMethod("OnCreateMainForm", Tous).Invoke(app, Nothing)
        Dim f = CType(Lire(app, "MainForm"), Form)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ' Champ ou propriété, public ou non, de l'objet ou de ses classes de base.
    Function Lire(o As Object, nom As String) As Object
        Dim t = o.GetType()
        Do
            Dim c = t.GetField(nom, Tous)
            If c IsNot Nothing Then Return c.GetValue(o)
            Dim p = t.GetProperty(nom, Tous)
            If p IsNot Nothing Then Return p.GetValue(o)
            t = t.BaseType
        Loop
    End Function

    Function Ctl(Of T As Control)(f As Form, nom As String) As T
        Return CType(f.Controls.Find(nom, True)(0), T)
    End Function

    ' Clique le bouton ; la boîte de dialogue qu'il ouvre reçoit le chemin et se valide.
    Sub Cliquer(f As Form, bouton As String, dialogue As String, chemin As String)
        Dim d = CType(Lire(f, dialogue), FileDialog)
        Dim minuterie As New Timer With {.Interval = 50}
        AddHandler minuterie.Tick,
            Sub()
                Dim fenetre = CType(Lire(d, "form"), Form)
                If fenetre Is Nothing OrElse Not fenetre.Visible Then Return
                minuterie.Stop()
                CType(Lire(d, "fileNameComboBox"), ComboBox).Text = chemin
                CType(Lire(d, "openSaveButton"), Button).PerformClick()
            End Sub
        minuterie.Start()
        Ctl(Of Button)(f, bouton).PerformClick()
        minuterie.Dispose()
    End Sub

    Function Chemin(nom As String) As String
        Return Path.Combine(Path.GetTempPath(), "solo2025-essais", nom)
    End Function

    ' Fichier installation de 61 lignes, dans l'ordre des clés de l'aide à la saisie ; chaque
    ' "Cle=Valeur" donné remplace la valeur par défaut.
    Function Installation(nom As String, ParamArray valeurs() As String) As String
        Dim lignes = ("!Definition generale|VarianteStockage=0|VarianteEchangeurPrimaire=1|VarianteStockageET=1|VarianteBouclage=0|VariantePiscine=0|" &
            "!Capteurs|Def_Capteur=0|NbCapteurs=20|Azimuth=0|Inclinaison=30|!Saisie manuelle|Scapt_Uni=2|Coef_eta0=0.8|Coef_a1=3.5|Coef_a2=0.015|" &
            "!Ballons|NbBallon=1|Stock_VolUni=1000|Stock_EpIsol=100|Stock_NatureIsol=0|Stock_Situation=0|Stock_Tenv=18|" &
            "!Echangeur primaire|DefEch=0|KEchSpe=100|EchExt_PuisSpe=700|EchExt_TPrimOut=25|EchExt_TSecIn=20|!Circuit primaire|DefPrimaire=0|Primaire_Long=50|Primaire_KL=0.2|" &
            "!Decharge ECS|!Echangeur immerge|DefET_EchImm=0|ET_KEchImmSpe=100|!Echangeur externe|DefET_EchExt=0|ET_KEchExtSpe=100|DefET_Circuit=0|DefETCircuit_Long=20|DefETCircuit_KL=0.2|" &
            "!Bouclage|Def_Bouclage=0|Bouclage_Debit=500|Bouclage_DT=5|Bouclage_Long=200|Bouclage_KL=0.2|" &
            "!Bassins|Def_Piscine=0|Piscine_Surface=100|Piscine_Profondeur=1.5|Piscine_Couverture=8|Piscine_ResistCouv=0.05|Piscine_Situation=0|Piscine_Exposition=0|" &
            "Piscine_TempInt=27|Piscine_Renouv=1|Piscine_Echangeur=0|Piscine_PuissEchSpe=100").Split("|"c)
        For Each v In valeurs
            Dim cle = v.Split("="c)(0) & "="
            lignes = lignes.Select(Function(l) If(l.StartsWith(cle), v, l)).ToArray()
        Next
        Return Ecrire(nom, lignes)
    End Function

    ' Fichier besoins de 93 lignes : sept blocs de 12 valeurs mensuelles derrière leurs lignes "!".
    ' Le bloc b vaut blocs(b) + mois / 10 pour chaque mois.
    Function Besoins(nom As String, ParamArray blocs() As Single) As String
        Dim lignes As New List(Of String)
        For b = 0 To 6
            lignes.Add("!Bloc " & b)
            If b = 4 OrElse b = 5 Then lignes.Add("!Suite " & b)
            For mois = 1 To 12
                lignes.Add((blocs(b) + If(b = 4, 0, mois / 10.0!)).ToString(Inv))
            Next
        Next
        Return Ecrire(nom, lignes.ToArray())
    End Function

    ' Fichier capteur de 33 lignes.
    Function Capteur(nom As String) As String
        Return Ecrire(nom, ("Marque A|Modele B|Keymark 011|Flat Plate Collector|2.5|0.78|3.2|0.012|0|0|0|0|0|0|0.9|" &
            "1|0.99|0.98|0.96|0.93|0.88|0.8|0.6|0|1|0.99|0.98|0.96|0.93|0.88|0.8|0.6|0").Split("|"c))
    End Function

    ' Fichier météo EPW : 8 lignes d'en-tête et 8760 heures d'un climat régulier calculé ici.
    Function Meteo(nom As String, latitude As Single) As String
        Dim lignes As New List(Of String) From {
            String.Format(Inv, "LOCATION,Essai,,FRA,Calcul,000000,{0},5.5,1.0,200", latitude)}
        For i = 1 To 7 : lignes.Add("ENTETE " & i) : Next
        Dim lat = latitude * Math.PI / 180
        For h = 0 To 8759
            Dim jour = h \ 24 + 1, heure = h Mod 24
            Dim dec = 23.45 * Math.PI / 180 * Math.Sin(2 * Math.PI * (284 + jour) / 365)
            Dim sinH = Math.Sin(lat) * Math.Sin(dec) + Math.Cos(lat) * Math.Cos(dec) * Math.Cos((heure - 12) * Math.PI / 12)
            Dim g = Math.Max(0, 950 * sinH), t = 12 - 9 * Math.Cos(2 * Math.PI * (jour - 20) / 365) * Math.Sign(latitude) + 4 * Math.Sin(2 * Math.PI * (heure - 9) / 24)
            Dim champs(34) As String
            For c = 0 To 34 : champs(c) = "0" : Next
            champs(6) = t.ToString("0.0", Inv) : champs(8) = "70" : champs(9) = "101300"
            champs(12) = (300 + 3 * t).ToString("0", Inv) : champs(13) = g.ToString("0", Inv)
            champs(14) = (0.7 * g).ToString("0", Inv) : champs(15) = (0.3 * g).ToString("0", Inv)
            champs(20) = "180" : champs(21) = "3.0"
            lignes.Add(String.Join(",", champs))
        Next
        Return Ecrire(nom, lignes.ToArray())
    End Function

    Function Ecrire(nom As String, lignes() As String) As String
        Dim c = Chemin(nom)
        Directory.CreateDirectory(Path.GetDirectoryName(c))
        File.WriteAllLines(c, lignes)
        Return c
    End Function
End Module

' Base des tests qui ouvrent la fenêtre principale, puis la referment avec toutes les autres.
Public MustInherit Class AvecFenetre
    Protected f As Form

    <SetUp> Sub Ouvrir()
        f = FenetrePrincipale()
    End Sub

    <TearDown> Sub Fermer()
        For Each o In Application.OpenForms.Cast(Of Form).ToArray() : o.Dispose() : Next
    End Sub
End Class
