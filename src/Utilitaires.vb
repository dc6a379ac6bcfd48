'En retour Tableau, Entete, NombreLigne et NombreColonne
'S'il y a une erreur de lecture(un fichier inexistant par exemple) alors NombreLigne=NombreColonne=0
'LigneAEviter permet de passer un nombre de ligne donnée au début du fichier. Exemple =1 pour passer la ligne correspondant aux entêtes de colonnes dans un fichier EXCEL
'Les variables globales sont:
'Tableau(NbreLigne,NbreColonne)
'Entete(NbreColonne)  Première ligne du fichier
'"\t" est le séparateur par defaut dans ce prog
Public Module Utilitaires
    ''' <summary>
    ''' Splits a delimited text file into a header array and a row-by-column grid that the caller
    ''' sizes in advance, since they are never resized here. Tableau needs at least one row more
    ''' than the data lines, and both arrays need as many columns as the widest line. NbreColonne
    ''' comes back as the highest column index, not the column count, which is how the binary save
    ''' and load routines use it.
    ''' </summary>
    Public Sub LectureFichierTexte(ByVal FileName As String, ByRef Tableau(,) As String, ByRef Entete() As String, ByRef NbreLigne As Integer, ByRef NbreColonne As Integer, ByRef message As String, ByRef LigneAEviter As Integer)
        NbreLigne = 0
        NbreColonne = 0

        ' A missing file leaves both counts at 0 and only sets message; no exception is raised.
        If System.IO.File.Exists(FileName) = False Then

            message = FileName + " does not exist."

        Else

            ' Open the file to read from.
            Dim ligneLue, ligneInit As String
            Dim i, j, NbreChar, numligne As Integer
            Dim Chara As Char
            Dim sr As New System.IO.StreamReader(FileName, System.Text.Encoding.Default)
            Try

                ' Skipped lines are discarded before the header is taken, so with LigneAEviter = 1
                ' the second physical line becomes Entete.
                If LigneAEviter > 0 Then
                    For i = 1 To LigneAEviter
                        ligneLue = sr.ReadLine
                    Next
                End If

                numligne = 0
                ' The loop makes one extra pass after the last line. ReadLine then returns
                ' Nothing, Len gives 0 and the character loop is skipped. An empty string is
                ' stored at column 0 of the row after the data before the Until test ends the
                ' loop.
                Do
                    ligneLue = sr.ReadLine
                    ' Read one line from file
                    NbreChar = Len(ligneLue)
                    j = 0
                    ligneInit = ""
                    For i = 0 To NbreChar - 1
                        Chara = ligneLue.Chars(i)
                        ' Tab, comma and semicolon all count as column breaks, so a value written
                        ' with a decimal comma is split into two columns.
                        If Chara = CChar(vbTab) Or Chara = "," Or Chara = ";" Then
                            ' The first line read after skipping fills Entete; line k after it
                            ' fills Tableau row k-1.
                            If numligne = 0 Then Entete(j) = ligneInit Else Tableau(numligne - 1, j) = ligneInit
                            j = j + 1
                            ligneInit = ""
                        Else
                            ligneInit = ligneInit + Chara
                        End If
                    Next
                    ' Stores the text after the last separator, so a line with j separators
                    ' produces j+1 cells.
                    If numligne = 0 Then Entete(j) = ligneInit Else Tableau(numligne - 1, j) = ligneInit
                    numligne = numligne + 1
                    ' Only the widest line sets NbreColonne; shorter lines leave their trailing
                    ' cells as they were before the call.
                    If NbreColonne < j Then NbreColonne = j
                Loop Until ligneLue Is Nothing
                ' Worked example: a header plus 3 data lines takes numligne to 5, counting the
                ' extra end-of-file pass, so NbreLigne = 5 - 2 = 3.
                NbreLigne = numligne - 2
                message = "OK"

            Finally
                ' The Finally closes the file even when an index beyond the array bounds throws
                ' out of the loop.
                If sr IsNot Nothing Then
                    sr.Dispose()
                End If
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Reads exactly 33 lines into TableauCapteur(0..32), one string per line. Both '.' and ',' are
    ''' converted to the current culture's decimal separator, so later numeric conversions parse
    ''' either notation.
    ''' </summary>
    Public Sub LectureFichierCapteur(ByVal FileName As String, ByRef TableauCapteur() As String, ByRef message As String)
        Dim ligneLue As String
        Dim numligne As Integer
        Dim Decimnalparam As String
        Decimnalparam = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator

        If System.IO.File.Exists(FileName) = False Then

            message = FileName + " does not exist."

        Else
            numligne = 0

            ' Open the file to read from.
            Dim sr As New System.IO.StreamReader(FileName, System.Text.Encoding.Default)
            Try


                numligne = 0
                ' The count, not the end of file, stops the loop. A file with fewer than 33 lines
                ' makes ReadLine return Nothing and the Replace call then throws, with the reader
                ' still closed by Finally.
                Do
                    ligneLue = sr.ReadLine
                    ' Both replacements map to the same separator, so any comma, including one
                    ' used as a thousands or list separator, becomes a decimal separator.
                    ligneLue = ligneLue.Replace(".", Decimnalparam)
                    ligneLue = ligneLue.Replace(",", Decimnalparam)

                    TableauCapteur(numligne) = ligneLue

                    numligne = numligne + 1
                Loop Until numligne > 32

                message = "OK"

            Finally
                If sr IsNot Nothing Then
                    sr.Dispose()
                End If
            End Try

        End If


    End Sub
    ''' <summary>
    ''' Parses a key=value settings file into Tableau(row, 0..2): column 0 is "Comment" or "Data",
    ''' column 1 the key, column 2 the value or an empty string. Reading stops after NbreLigne lines
    ''' or at end of file, whichever comes first, and Tableau must already hold that many rows.
    ''' </summary>
    Public Sub LectureFichierInstallation(ByVal FileName As String, ByVal NbreLigne As Integer, ByRef Tableau(,) As String, ByRef message As String)
        Dim ligneLue, ligneInit As String
        Dim NbreChar, numligne, j As Integer
        Dim Chara As Char
        Dim Decimnalparam As String
        Decimnalparam = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator

        numligne = 0

        If System.IO.File.Exists(FileName) = False Then

            message = FileName + " does not exist."

        Else
            ' Open the file to read from.
            Dim sr As New System.IO.StreamReader(FileName, System.Text.Encoding.Default)
            Try

                Do
                    ' Read one line from file :
                    ligneLue = sr.ReadLine
                    ' Leaving here at end of file skips the line count test, so a file shorter
                    ' than NbreLigne ends normally with message "OK".
                    If ligneLue Is Nothing Then
                        Exit Do
                    End If

                    NbreChar = Len(ligneLue)
                    j = 0
                    ligneInit = ""
                    ' Chars(0) throws on an empty line, so every line needs at least one
                    ' character.
                    Chara = ligneLue.Chars(0)
                    ' A line starting with "!" is kept whole in column 1 as a comment.
                    If Chara = "!" Then
                        Tableau(numligne, 0) = "Comment"
                        Tableau(numligne, 1) = ligneLue
                        Tableau(numligne, 2) = ""

                    Else
                        Tableau(numligne, 0) = "Data"
                        For i = 0 To NbreChar - 1
                            Chara = ligneLue.Chars(i)
                            ' Each "=" moves the text gathered so far into column 1. With several
                            ' "=" the key is the segment before the last one and the value is what
                            ' follows it. A line with no "=" leaves column 1 unset and puts the
                            ' whole line in column 2.
                            If Chara = "=" Then
                                Tableau(numligne, 1) = ligneInit
                                ligneInit = ""
                            Else
                                ligneInit = ligneInit + Chara
                            End If
                        Next
                        ' Example, with a culture whose decimal separator is a comma:
                        ' "Surface=12.5" gives ("Data", "Surface", "12,5").
                        ligneInit = ligneInit.Replace(".", Decimnalparam)
                        ligneInit = ligneInit.Replace(",", Decimnalparam)
                        Tableau(numligne, 2) = ligneInit

                    End If


                    numligne = numligne + 1
                Loop Until numligne = NbreLigne
                message = "OK"

            Finally
                If sr IsNot Nothing Then
                    sr.Dispose()
                End If
            End Try

        End If


    End Sub

    '    Modification 05/01/2019:  Ligne Latitude
    Public Sub LectureFichierMeteoEPW(ByVal FileName As String, ByRef Tableau(,) As String, ByRef Latitude As Single, ByRef Longitude As Single, ByRef NbreLigne As Integer, ByRef message As String)
        Dim ligneLue, ligneInit As String
        Dim NbreChar, numligne, indexcol, i As Integer
        Dim Chara As Char
        Dim Decimnalparam As String
        Decimnalparam = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        NbreLigne = 0

        numligne = 0

        If System.IO.File.Exists(FileName) = False Then

            message = FileName + " does not exist."

        Else
            ' Open the file to read from.
            Dim sr As New System.IO.StreamReader(FileName, System.Text.Encoding.Default)
            Try

                Do
                    ' Read one line from file :
                    ligneLue = sr.ReadLine
                    If ligneLue Is Nothing Then
                        Exit Do
                    End If

                    ' indexcol and ligneInit are reset for each line, so the header pass and the
                    ' data pass never share partial text.
                    NbreChar = Len(ligneLue)
                    indexcol = 0
                    ligneInit = ""
                    i = 0
                    If numligne = 0 Then
                        ' Latitude
                        For i = 0 To NbreChar - 1
                            ' Lire les chars les uns apres les autres
                            Chara = ligneLue.Chars(i)

                            ' A field is parsed only when the comma after it is reached, so text
                            ' after the last comma on a line is never used, neither here nor in
                            ' the data pass below.
                            If Chara = "," Then
                                ' on a rencontre une virgule
                                ' donc separateur de colonne
                                If indexcol = 6 Then
                                    ' Replacing '.' with the culture's decimal separator lets
                                    ' CType parse "45.5" under cultures that use a comma. A
                                    ' non-numeric 7th or 8th field throws InvalidCastException out
                                    ' of the method.
                                    ligneInit = ligneInit.Replace(".", Decimnalparam)

                                    Latitude = CType(ligneInit, Single)
                                End If
                                If indexcol = 7 Then
                                    ligneInit = ligneInit.Replace(".", Decimnalparam)

                                    Longitude = CType(ligneInit, Single)
                                End If

                                indexcol = indexcol + 1

                                ligneInit = ""

                            Else
                                ' Char vers String
                                ligneInit = ligneInit + Chara
                            End If

                        Next

                    End If

                    ' Data rows are mapped with row = numligne - 8, so line index 8 fills Tableau
                    ' row 0.
                    If numligne > 7 Then
                        For i = 0 To NbreChar - 1
                            Chara = ligneLue.Chars(i)

                            If Chara = "," Then
                                ' on a rencontre une virgule
                                ' donc separateur de colonne
                                ligneInit = ligneInit.Replace(".", Decimnalparam)

                                Tableau(numligne - 8, indexcol) = ligneInit

                                indexcol = indexcol + 1

                                ligneInit = ""

                            Else

                                ligneInit = ligneInit + Chara
                            End If

                        Next

                    End If


                    numligne = numligne + 1
                Loop Until ligneLue Is Nothing

                ' The loop can only end through Exit Do, which comes before the increment, so
                ' numligne equals the number of lines read. A file of 8 header lines and 8760 data
                ' lines gives NbreLigne = 8768 - 8 = 8760.
                NbreLigne = numligne - 8
                message = "OK"

            Finally
                If sr IsNot Nothing Then
                    sr.Dispose()
                End If
            End Try

        End If
    End Sub

    ' Recuperer les valeurs qui nous interessent pour la simulation
    ' pour les Parametres GainsSolaires, Thermique
    ' Les donnees sort du tableau Meteo pour les mettres dans un Tableau
    ' que l'on peut combiner avec d'autre tableau (les flux, les puissances..)
    ' exemple Tp = T2m(idx) + ...

    Public Sub AffectationMeteo(ByVal TableauMeteo(,) As String, ByRef T2m() As Single, ByRef RH() As Single, ByRef G() As Single, ByRef Gb() As Single, ByRef Gd() As Single, ByRef IR() As Single, ByRef WS10m() As Single, ByRef WD10m() As Single, ByRef SP() As Single)

        ' Copies nine columns of the string weather grid into Single arrays by fixed column index,
        ' with no header offset. The loop is inclusive and covers rows 0 through 8760, so
        ' TableauMeteo and each output array need at least 8761 entries. CSng uses the current
        ' culture, which matches the separators written by the reading routines above.
        For i = 0 To 8760
            T2m(i) = CSng(TableauMeteo(i, 6))
            RH(i) = CSng(TableauMeteo(i, 8))
            G(i) = CSng(TableauMeteo(i, 13))
            Gb(i) = CSng(TableauMeteo(i, 14))
            Gd(i) = CSng(TableauMeteo(i, 15))
            IR(i) = CSng(TableauMeteo(i, 12))
            WS10m(i) = CSng(TableauMeteo(i, 21))
            WD10m(i) = CSng(TableauMeteo(i, 20))
            SP(i) = CSng(TableauMeteo(i, 9))
        Next

    End Sub

    Public Sub LectureFichierBesoins(ByVal FileName As String, ByRef VECS() As Single, ByRef TECS() As Single, ByRef VHyg() As Single, ByRef TPisc() As Single, ByRef Piscine_Ouverte() As Single, ByRef Piscine_Besoins() As Single, ByRef TPiscine() As Single, ByRef NbreLigne As Integer, ByRef message As String)
        Dim ligneLue, ligneInit As String
        Dim NbreChar, numligne, j As Integer
        Dim Chara As Char
        Dim Decimnalparam As String
        Decimnalparam = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        NbreLigne = 0

        numligne = 0

        If System.IO.File.Exists(FileName) = False Then

            message = FileName + " does not exist."

        Else
            ' Open the file to read from.
            Dim sr As New System.IO.StreamReader(FileName, System.Text.Encoding.Default)
            Try

                Do
                    ' Read one line from file :
                    ligneLue = sr.ReadLine
                    If ligneLue Is Nothing Then
                        Exit Do
                    End If

                    NbreChar = Len(ligneLue)
                    j = 0
                    ligneInit = ""
                    ' This read throws on an empty line, so no line of the file may be blank, even
                    ' an ignored one.
                    Chara = ligneLue.Chars(0)
                    For i = 0 To NbreChar - 1 ' lit les caracteres un par un
                        Chara = ligneLue.Chars(i)
                        ' Assigning the separator string to a Char keeps its first character; both
                        ' '.' and ',' become the culture's decimal separator before the Single
                        ' conversion.
                        If Chara = "." Then
                            Chara = Decimnalparam
                        End If
                        If Chara = "," Then
                            Chara = Decimnalparam
                        End If
                        ligneInit = ligneInit + Chara
                    Next

                    Select Case numligne
                        'Numero des lignes du fichier dans lequel on lit les valeurs pour la conversion en tableau
                        'VECS_source-part 1	TECS_source-part 1	VHyg_source-part 1	TPisc_source-part 1	Piscine_Ouverte-part 1 Piscine_Besoins-part 1 TPiscine-part 1
                        Case 1 To 12
                            ' A non-numeric line inside a block throws InvalidCastException out of
                            ' the method; text on ignored lines is never converted.
                            VECS(numligne) = CType(ligneInit, Single)

                        Case 14 To 25
                            TECS(numligne - 13) = CType(ligneInit, Single)

                        Case 27 To 38
                            VHyg(numligne - 26) = CType(ligneInit, Single)

                        Case 40 To 51
                            TPisc(numligne - 39) = CType(ligneInit, Single)

                        Case 54 To 65
                            Piscine_Ouverte(numligne - 53) = CType(ligneInit, Single)

                        Case 68 To 79
                            Piscine_Besoins(numligne - 67) = CType(ligneInit, Single)

                        Case 81 To 92
                            TPiscine(numligne - 80) = CType(ligneInit, Single)

                    End Select

                    numligne = numligne + 1
                Loop Until ligneLue Is Nothing
                ' Exit Do is the only way out of the loop, so NbreLigne is the count of lines
                ' read.
                NbreLigne = numligne
                message = "OK"

            Finally
                If sr IsNot Nothing Then
                    sr.Dispose()
                End If
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Loads a tab-separated yearly weather table and checks it. The first line gives the city name
    ''' and latitude, and each following line fills Tableau. Rows 0 to 8760 are range-checked while
    ''' their global irradiation and outside temperature are summed. message holds "OK" or the code
    ''' of the last failed check, since each check overwrites it and reading continues.
    ''' </summary>
    Public Sub LectureFichierMeteo(ByVal FileName As String, ByRef NomVille As String, ByRef Latitude As Single, ByRef TempExtMoy As Single, ByRef IrradGlobTot As Single, ByRef Tableau(,) As String, ByRef Entete() As String, ByRef NbreLigne As Integer, ByRef NbreColonne As Integer, ByRef message As String)
        NbreLigne = 0
        NbreColonne = 0
        TempExtMoy = 0
        IrradGlobTot = 0
        message = "OK"
        If System.IO.File.Exists(FileName) = False Then

            message = "ErreurFichier"

        Else
            Dim ligneLue, ligneInit As String
            Dim i, j, NbreChar, numligne As Integer
            Dim Chara As Char
            Dim valeurHeure, valeurJour, valeurIrradGlob, valeurIrradDif, valeurTempExt, valeurHumidite, valeurTempEauFroide As Single
            ' Open the file to read from.
            Dim sr As New System.IO.StreamReader(FileName, System.Text.Encoding.Default)
            Try

                numligne = 0
                Do
                    ligneLue = sr.ReadLine
                    ' Read one line from file
                    NbreChar = Len(ligneLue)
                    j = 0
                    ligneInit = ""
                    For i = 0 To NbreChar - 1
                        Chara = ligneLue.Chars(i)
                        If Chara = CChar(vbTab) Then
                            If numligne = 0 Then Entete(j) = ligneInit Else Tableau(numligne - 1, j) = ligneInit
                            j = j + 1
                            ligneInit = ""
                        Else
                            ligneInit = ligneInit + Chara
                        End If
                    Next
                    ' As in LectureFichierTexte, a final pass after end of file writes an empty
                    ' cell at column 0 of the row after the data.
                    If numligne = 0 Then Entete(j) = ligneInit Else Tableau(numligne - 1, j) = ligneInit
                    numligne = numligne + 1
                    If NbreColonne < j Then NbreColonne = j
                    ' After the increment, numligne is 1 only for the header line. The latitude
                    ' must lie between 30 and 75 inclusive; an empty or non-numeric field is
                    ' caught and gives the same code.
                    If numligne = 1 Then
                        NomVille = Entete(0)
                        Try
                            Latitude = CSng(Entete(1))
                            If Latitude > 75 Then message = "ErreurLatitude"
                            If Latitude < 30 Then message = "ErreurLatitude"
                        Catch ex As Exception
                            message = "ErreurLatitude"
                        End Try
                    End If

                    ' After the increment, the line just stored is Tableau row numligne - 2, so
                    ' the window 2 to 8762 checks rows 0 to 8760, which is 8761 rows. Rows beyond
                    ' that are stored but neither checked nor summed.
                    If numligne > 1 And numligne < 8763 Then
                        'C'est a partir de la ligne 2 que l'on a les chiffres
                        'Lecture de la colonne des heures
                        Try
                            valeurHeure = CSng(Tableau(numligne - 2, 0))
                            ' The hour column must equal the zero-based row index, for example row
                            ' 5 must hold 5.
                            If valeurHeure <> numligne - 2 Then message = "ErreurSurColonneHeure"
                        Catch ex As Exception
                            message = "ErreurSurColonneHeure"
                        End Try


                        Try
                            valeurJour = CSng(Tableau(numligne - 2, 1))
                            If valeurJour < 0 Then message = "ErreurSurColonneJour"
                            If valeurJour > 365 Then message = "ErreurSurColonneJour"
                        Catch ex As Exception
                            message = "ErreurSurColonneJour"
                        End Try

                        Try
                            valeurIrradGlob = CSng(Tableau(numligne - 2, 2))
                            If valeurIrradGlob < 0 Then message = "ErreurSurColonneIrradGlob"
                            If valeurIrradGlob > 1200 Then message = "ErreurSurColonneIrradGlob"
                            IrradGlobTot = IrradGlobTot + valeurIrradGlob
                        Catch ex As Exception
                            message = "ErreurSurColonneIrradGlob"
                        End Try

                        Try
                            valeurIrradDif = CSng(Tableau(numligne - 2, 3))
                            If valeurIrradDif < 0 Then message = "ErreurSurColonneIrradDiffus"
                            If valeurIrradDif > 1200 Then message = "ErreurSurColonneIrradDiffus"
                        Catch ex As Exception
                            message = "ErreurSurColonneIrradDiffus"
                        End Try

                        Try
                            valeurTempExt = CSng(Tableau(numligne - 2, 4))
                            If valeurTempExt < -15 Then message = "ErreurSurColonneTempExt"
                            If valeurTempExt > 35 Then message = "ErreurSurColonneTempExt"
                            TempExtMoy = TempExtMoy + valeurTempExt
                        Catch ex As Exception
                            message = "ErreurSurColonneTempExt"
                        End Try

                        Try
                            valeurHumidite = CSng(Tableau(numligne - 2, 5))
                            If valeurHumidite < 0 Then message = "ErreurSurColonneHumRelat"
                            If valeurHumidite > 100 Then message = "ErreurSurColonneHumRelat"
                        Catch ex As Exception
                            message = "ErreurSurColonneHumRelat"
                        End Try

                        Try
                            valeurTempEauFroide = CSng(Tableau(numligne - 2, 6))
                            If valeurTempEauFroide < 0 Then message = "ErreurSurColonneTempEauFroide"
                            If valeurTempEauFroide > 30 Then message = "ErreurSurColonneTempEauFroide"
                        Catch ex As Exception
                            message = "ErreurSurColonneTempEauFroide"
                        End Try

                    End If

                Loop Until ligneLue Is Nothing
                ' With a header and N data lines, numligne ends at N + 2 after the end-of-file
                ' pass, giving NbreLigne = N. When N is below 8761 that extra pass falls inside
                ' the check window, and its empty row sets ErreurSurColonneHeure, which the next
                ' line then replaces.
                NbreLigne = numligne - 2
                ' This check runs last, so too few rows is reported ahead of any column error.
                If NbreLigne < 8761 Then message = "NombreLigneInsuffisant"
                ' The irradiation sum is divided by 1000 while the temperature sum becomes a mean
                ' over NbreLigne. The guard avoids dividing by zero or a negative count for a file
                ' with no data rows.
                IrradGlobTot = IrradGlobTot / 1000
                If NbreLigne > 0 Then TempExtMoy = TempExtMoy / NbreLigne
            Finally
                If sr IsNot Nothing Then
                    sr.Dispose()
                End If
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Copies a text file line by line into another, replacing every case-insensitive occurrence of
    ''' Chercher with Remplacer. message reports how many lines changed and how many were written.
    ''' Each line is searched without its line ending, so a match has to lie within a single line.
    ''' </summary>
    Public Sub ChercherRemplacerFichierTexte(ByVal FileName_Input As String, ByVal FileName_Output As String, ByVal Chercher As String, ByVal Remplacer As String, ByRef message As String)
        Dim ligneLue, ligneInit As String
        Dim cpt, cpt2 As Integer
        cpt = 0

        If System.IO.File.Exists(FileName_Input) = False Then

            message = FileName_Input + " does not exist."

        Else

            ' Input line2 = message (Chercher) avec les caracteres de fin de ligne (chr(13)+chr(10)

            'Input line2 =                            " a b c d e " & Chr(13) & Chr(10) & " f g h i j"    '       tableau    " a b c d e" + vbcr + lf + " f g h i j"    

            ' Input line1 = message (Remplacer)                                                            '       tableau    "1                2                "

            ' Output line2 = Input line 2 Avec remplacemant de Chercher par Remplacer

            'Output line2 =                          "                              1                2"   '               "                              1                2"     

            ' Toutes les lignes du fichier d'input sont lues

            'Si cpt2=0, c'est qu'il n'y a pas d'occurrence de ligneLue dans Chercher
            '       En ce cas la ligneLue est ecrite telle quelle dans le fichier Output

            'Si cpt2<>0, c'est que la ligneLue se trouve une ou plusieurs fois dans Chercher
            '       En ce cas la ligneLue est ecrite modifiee(Remplacer) dans le fichier Output
            '       avec les caracteres de fin de ligne (chr(13)+chr(10) ajoutes

            ' Open the file to read from.
            cpt2 = 0
            Dim sr As New System.IO.StreamReader(FileName_Input, System.Text.Encoding.Default)
            ' The output file is created or overwritten, since append is False, and uses the same
            ' system default encoding as the input.
            Try
                ' Open the file to write.
                Dim sw As New System.IO.StreamWriter(FileName_Output, False, System.Text.Encoding.Default)
                Try
                    Do
                        ligneLue = sr.ReadLine
                        ' Chercher et remplacer
                        ligneInit = Replace(ligneLue, Chercher, Remplacer, 1, -1, CompareMethod.Text)

                        ' cpt2 counts changed lines, not occurrences: a line with three matches
                        ' adds 1.
                        If ligneLue <> ligneInit Then
                            cpt2 = cpt2 + 1
                        End If
                        'La fin du fichier (Nothing) n'est pas écrite ; les lignes vides le sont
                        If ligneLue IsNot Nothing Then
                            sw.WriteLine(ligneInit)
                            cpt = cpt + 1
                        End If

                    Loop Until ligneLue Is Nothing

                    ' Str puts a leading space before non-negative numbers, so 2 changes in 10
                    ' lines gives " 2 changements dans  10 lignes lues".
                    message = Str(cpt2) + " changements dans " + Str(cpt) + " lignes lues"

                Finally
                    If sw IsNot Nothing Then
                        sw.Dispose()
                    End If
                End Try

            Finally
                If sr IsNot Nothing Then
                    sr.Dispose()
                End If
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Writes a grid in a length-prefixed binary layout: two Int32 counts, then NbreColonne + 1
    ''' header strings, then NbreLigne rows of NbreColonne + 1 strings each. NbreColonne is
    ''' therefore the highest column index, as returned by LectureFichierTexte. BinaryWriter throws
    ''' on a Nothing string, so every cell written must be set. FileMode.Create replaces an existing
    ''' file.
    ''' </summary>
    Public Sub SauveFichierBinaire(ByVal FileName As String, ByRef Tableau(,) As String, ByRef Entete() As String, ByRef NbreLigne As Integer, ByRef NbreColonne As Integer, ByRef message As String)
        'FileStream est une classe utilisee pour lire et ecrire dans un flux de bytes avec la possibilite de contrôle direct par l'utilisation de ses méthodes en lecture ou en écriture 
        'BinaryWriter permet la conversion de types natifs en bytes pour l'ecriture
        Dim bw As New System.IO.BinaryWriter(System.IO.File.Open(FileName, System.IO.FileMode.Create))
        Try
            bw.Write(NbreLigne)
            bw.Write(NbreColonne)
            For j = 0 To NbreColonne
                bw.Write(Entete(j))
            Next
            For i = 0 To NbreLigne - 1
                For j = 0 To NbreColonne
                    bw.Write(Tableau(i, j))
                Next
            Next
        Finally
            ' Closing the writer also closes the FileStream it wraps.
            bw.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Reverses SauveFichierBinaire: reads the two counts, then the strings in the same order, into
    ''' arrays the caller must already size for those counts.
    ''' </summary>
    Public Sub LectureFichierBinaire(ByVal FileName As String, ByRef Tableau(,) As String, ByRef Entete() As String, ByRef NbreLigne As Integer, ByRef NbreColonne As Integer, ByRef message As String)
        Dim br As New System.IO.BinaryReader(System.IO.File.Open(FileName, System.IO.FileMode.Open))
        Try
            br.BaseStream.Seek(0, System.IO.SeekOrigin.Begin)
            NbreLigne = br.ReadInt32
            NbreColonne = br.ReadInt32
            For j = 0 To NbreColonne
                Entete(j) = br.ReadString

            Next
            For i = 0 To NbreLigne - 1
                For j = 0 To NbreColonne
                    Tableau(i, j) = br.ReadString
                Next
            Next
            message = "OK"
        Catch ex As System.IO.EndOfStreamException
            message = "Fichier non conforme"
        Finally
            br.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same header layout as SauveFichierBinaire, but each row is typed by column: 0 and 5
    ''' as strings, 1, 2 and 6 as Int32, and 3, 4 and 7 onward as Double. NbreColonne must be at
    ''' least 6. Each cell must convert, in the current culture, to its column's type or the
    ''' conversion throws.
    ''' </summary>
    Public Sub SauveFichierBinaire2(ByVal FileName As String, ByRef Tableau(,) As String, ByRef Entete() As String, ByRef NbreLigne As Integer, ByRef NbreColonne As Integer, ByRef message As String)
        'FileStream est une classe utilisee pour lire et ecrire dans un flux de bytes avec la possibilite de contrôle direct par l'utilisation de ses méthodes en lecture ou en écriture 
        'BinaryWriter permet la conversion de types natifs en bytes pour l'ecriture
        Dim bw As New System.IO.BinaryWriter(System.IO.File.Open(FileName, System.IO.FileMode.Create))
        Try
            bw.Write(NbreLigne)
            bw.Write(NbreColonne)
            For j = 0 To NbreColonne
                bw.Write(Entete(j))
            Next
            For i = 0 To NbreLigne - 1
                bw.Write(Tableau(i, 0))
                ' CInt rounds to the nearest integer with halves to even, so a cell holding 2.5 is
                ' stored as 2 and one holding 3.5 as 4.
                bw.Write(CInt(Tableau(i, 1)))
                bw.Write(CInt(Tableau(i, 2)))
                bw.Write(CDbl(Tableau(i, 3)))
                bw.Write(CDbl(Tableau(i, 4)))
                bw.Write(Tableau(i, 5))
                bw.Write(CInt(Tableau(i, 6)))
                For j = 7 To NbreColonne
                    bw.Write(CDbl(Tableau(i, j)))
                Next
            Next
        Finally
            bw.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Must read in exactly the order SauveFichierBinaire2 wrote, column by column, or every later
    ''' value is misread. The numbers are turned back into strings in the current culture as they
    ''' are stored into Tableau.
    ''' </summary>
    Public Sub LectureFichierBinaire2(ByVal FileName As String, ByRef Tableau(,) As String, ByRef Entete() As String, ByRef NbreLigne As Integer, ByRef NbreColonne As Integer, ByRef message As String)
        Dim br As New System.IO.BinaryReader(System.IO.File.Open(FileName, System.IO.FileMode.Open))
        Try
            br.BaseStream.Seek(0, System.IO.SeekOrigin.Begin)
            NbreLigne = br.ReadInt32
            NbreColonne = br.ReadInt32
            For j = 0 To NbreColonne
                Entete(j) = br.ReadString

            Next
            For i = 0 To NbreLigne - 1
                Tableau(i, 0) = br.ReadString
                Tableau(i, 1) = br.ReadInt32
                Tableau(i, 2) = br.ReadInt32
                Tableau(i, 3) = br.ReadDouble
                Tableau(i, 4) = br.ReadDouble
                Tableau(i, 5) = br.ReadString
                Tableau(i, 6) = br.ReadInt32
                For j = 7 To NbreColonne
                    Tableau(i, j) = br.ReadDouble
                Next
            Next
            message = "OK"
        Catch ex As System.IO.EndOfStreamException
            message = "Fichier non conforme"
        Finally
            br.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Draws the control at its current size into a bitmap and saves it as PNG; Using disposes the
    ''' bitmap after saving.
    ''' </summary>
    Public Sub CaptureImage(ByVal ctrl As System.Windows.Forms.Control, ByVal fileName As String)
        Using bmp As New Bitmap(ctrl.Width, ctrl.Height)
            ctrl.DrawToBitmap(bmp, New Rectangle(0, 0, ctrl.Width, ctrl.Height))

            bmp.Save(fileName, System.Drawing.Imaging.ImageFormat.Png)
        End Using
    End Sub

#Region "Validation Saisie"
    ''' <summary>
    ''' Returns True only when Texte is non-empty, converts to Single in the current culture, and
    ''' lies within MinValue to MaxValue inclusive. Otherwise errorMessage holds the reason for the
    ''' first failed test. A Nothing Texte throws at the Length check.
    ''' </summary>
    Public Function ValidationSaisie(ByVal Texte As String, ByRef errorMessage As String, ByVal MinValue As Single, ByVal MaxValue As Single) As Boolean

        'Verifier qu'une valeur a ete saisie
        If Texte.Length = 0 Then
            errorMessage = "Une valeur est requise."
            Return False
        End If

        Dim ValeurSaisie As Single

        Try
            ' Convert.ToSingle throws on non-numeric or out-of-range text, which turns into a
            ' False return here.
            ValeurSaisie = Convert.ToSingle(Texte)

        Catch excep As Exception
            ValeurSaisie = 0
            errorMessage = "La valeur saisie n'est pas une valeur numérique correcte."
            Return False
        End Try

        'Control bornes

        If ValeurSaisie < MinValue Then
            errorMessage = "La valeur saisie doit être supérieure à " & Convert.ToString(MinValue) & "."
            Return False
        End If

        If ValeurSaisie > MaxValue Then
            errorMessage = "La valeur saisie doit être inférieure à " & Convert.ToString(MaxValue) & "."
            Return False
        End If


        ' errorMessage is cleared on success, so a caller reusing the variable does not keep an
        ' earlier message.
        errorMessage = ""
        Return True

    End Function
    ''' <summary>
    ''' Applies the same checks as ValidationSaisie plus a whole-number test. The bounds are checked
    ''' first, so 11.5 with MaxValue 10 reports the upper bound rather than the integer rule.
    ''' </summary>
    Public Function ValidationSaisieEntier(ByVal Texte As String, ByRef errorMessage As String, ByVal MinValue As Single, ByVal MaxValue As Single) As Boolean

        'Verifier qu'une valeur a ete saisie
        If Texte.Length = 0 Then
            errorMessage = "Une valeur est requise."
            Return False
        End If

        Dim ValeurSaisie As Single

        Try
            ValeurSaisie = Convert.ToSingle(Texte)

        Catch excep As Exception
            ValeurSaisie = 0
            errorMessage = "La valeur saisie n'est pas une valeur numérique correcte."
            Return False
        End Try

        'Control bornes entières

        If ValeurSaisie < MinValue Then
            errorMessage = "La valeur saisie doit être supérieure à " & Convert.ToString(MinValue) & "."
            Return False
        End If

        If ValeurSaisie > MaxValue Then
            errorMessage = "La valeur saisie doit être inférieure à " & Convert.ToString(MaxValue) & "."
            Return False
        End If

        'en option...
        If ValeurSaisie <> Int(ValeurSaisie) Then
            errorMessage = "La valeur saisie doit être une valeur entière."
            Return False
        End If

        errorMessage = ""
        Return True

    End Function

#End Region


End Module
