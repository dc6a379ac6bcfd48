Partial Public Class Solo2025Noyau
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Heure is the hour of the year counted from 0. Jour is 1 for hours 0 to 23, 2 for hours 24 to
    ''' 47, and so on.
    ''' </summary>
    Private Sub Calcul_GCapt_GValo(ByVal Heure As Integer)
        'Jour de l'année
        Dim Jour As Integer = Int(Heure / 24) + 1
        'declinaison (deg)
        Dim DEC As Double
        DEC = 23.45 * Math.Sin(((360 * (284 + Jour)) / 365) * Math.PI / 180)
        'declinaison (rad)
        Dim DEC_Rad As Double
        DEC_Rad = ((DEC * Math.PI) / 180)
        Dim AngleHoraire As Double
        ' Each hour of the day counts 15 degrees from solar noon: hour 0 of a day gives -180, hour
        ' 12 gives 0 and hour 18 gives 90. Negative values mark the morning.
        AngleHoraire = -180 + ((Heure - (24 * (Jour - 1))) * 180 / 12)
        'hr (rad)
        Dim HR_rad As Double
        HR_rad = ((AngleHoraire * Math.PI) / 180)
        'lat (rad)
        Dim Lat_Rad As Double
        Lat_Rad = ((Latitude * Math.PI) / 180)
        'hauteur du soleil (rad)
        Dim Hauteur_Soleil As Double
        ' This angle is measured from the vertical, which is why G0dH multiplies by its cosine. It
        ' is 0 with the sun overhead and above PI/2 once the sun is below the horizon.
        Hauteur_Soleil = Math.Acos(Math.Cos(Lat_Rad) * Math.Cos(HR_rad) * Math.Cos(DEC_Rad) + Math.Sin(Lat_Rad) * Math.Sin(DEC_Rad))
        ' The clamp makes its cosine 0 at night, so G0dH is 0 and Rb_beam falls back to 0.
        If (Hauteur_Soleil > Math.PI / 2) Then Hauteur_Soleil = Math.PI / 2

        'azimuth solaire (rad)
        Dim Azimut_Soleil As Double
        Try
            Dim temp As Double = (Math.Cos(Hauteur_Soleil) * Math.Sin(Lat_Rad) - Math.Sin(DEC_Rad)) / (Math.Sin(Hauteur_Soleil) * Math.Cos(Lat_Rad))
            ' Rounding can push the value slightly outside [-1, 1]; the clamp keeps Math.Acos from
            ' returning NaN.
            If temp < -1 Then temp = -1
            If temp > 1 Then temp = 1
            ' The sign is applied after this block and morning azimuths become negative, so
            ' Azimuth (Gamma) must use the same signed convention.
            Azimut_Soleil = Math.Abs(Math.Acos(temp))
        Catch ex As Exception
            Azimut_Soleil = 0
        End Try
        'application coté morning, evening
        If (AngleHoraire < 0) Then Azimut_Soleil = -Azimut_Soleil

        'angle incid (rad)
        Dim AI As Double
        Dim ThetaZ As Double
        Dim Gamma As Double
        ThetaZ = ((Inclinaison * Math.PI) / 180)
        Gamma = ((Azimuth * Math.PI) / 180)
        AI = Math.Acos((Math.Cos(Hauteur_Soleil) * Math.Cos(ThetaZ)) + (Math.Sin(Hauteur_Soleil) * Math.Sin(ThetaZ) * Math.Cos(Azimut_Soleil - Gamma)))
        'angle incid (deg)
        Dim AI_deg As Double
        AI_deg = AI / Math.PI * 180
        'angle solaire (deg)
        Dim h_degr As Double
        h_degr = Hauteur_Soleil / Math.PI * 180
        'correction de l'incidence Kb(deltaC)
        Dim CorrIncid As Double
        ' The ratio of incidence cosine on the collector to that on the horizontal is 0 when the
        ' sun is behind the plane or not above the horizon.
        If ((AI_deg < 90) And (h_degr < 90)) Then
            CorrIncid = Math.Cos(AI) / Math.Cos(Hauteur_Soleil)
        Else : CorrIncid = 0
        End If
        ' Near sunrise and sunset the denominator tends to 0, so the ratio is capped at 5.
        If CorrIncid > 5 Then CorrIncid = 5
        'G0 declar sur plan horizontal
        Dim G0dH As Double
        ' Extraterrestrial irradiance on the horizontal, 1367 W/m² with a ±3.3 % yearly
        ' correction. On day 1 it is about 1367 × 1.033 ≈ 1412 times the cosine above.
        G0dH = ((1367 * (1 + (0.033 * Math.Cos((((360 * Jour) / 365) * Math.PI) / 180)))) * Math.Cos(Hauteur_Soleil))

        Dim Phi As Double
        Dim Rb_beam As Double
        ' Phi is the beam part, global minus diffuse. Its ratio to G0dH, capped at 1, sets how
        ' much diffuse light is taken from the sun's direction rather than from the whole sky.
        Phi = G(Heure) - Gd(Heure)
        If G0dH > 0 Then
            Rb_beam = Phi / G0dH
        Else
            Rb_beam = 0
        End If
        If (Rb_beam > 1) Then Rb_beam = 1
        ' The terms are beam and circumsolar diffuse scaled by CorrIncid, sky diffuse seen by the
        ' tilted plane ((1 + cos tilt) / 2) and ground reflection ((1 - cos tilt) / 2 × Albedo). A
        ' 30° tilt gives 0.933 and 0.067.
        GCaptH(Heure) = ((Phi * CorrIncid) + (Gd(Heure) * Rb_beam * CorrIncid) + (Gd(Heure) * (1 - Rb_beam) * (1 + Math.Cos(ThetaZ)) / 2) + (G(Heure) * Albedo * (1 - Math.Cos(ThetaZ)) / 2))
        'Calcul de l'irradiation : si elle est negative, on la supprime
        If (GCaptH(Heure) < 0) Then GCaptH(Heure) = 0
        'angle de longitude et largeur du soleil (rad)
        Dim AI_Loc_Long As Double
        Dim AI_Loc_Larg As Double
        ' These are the incidence angles projected onto the two planes used by the two-axis
        ' factors below.
        AI_Loc_Long = Math.Abs(Math.Atan(Math.Tan(Hauteur_Soleil) * Math.Cos(Gamma - Azimut_Soleil)) - ThetaZ)
        AI_Loc_Larg = Math.Abs(Math.Atan((Math.Sin(Hauteur_Soleil) * Math.Sin(Math.Abs(Gamma - Azimut_Soleil))) / Math.Cos(AI)))
        'angle ai local larg, Long en deg
        Dim AI_Loc_Long_deg As Double
        Dim AI_Loc_Larg_deg As Double
        AI_Loc_Long_deg = AI_Loc_Long / Math.PI * 180
        AI_Loc_Larg_deg = AI_Loc_Larg / Math.PI * 180
        '--- Calcul du facteur d'ombrage latéral
        Dim KT As Double
        Dim Facteur_Omb_Lat As Double
        Dim Facteur_Omb_Hor As Double 'facteur d'ombrage horizontal
        ' Def_Capteur = 0 interpolates tables: KT_10..KT_90 against AI_Loc_Larg_deg into
        ' Facteur_Omb_Lat, and KL_10..KL_90 against AI_Loc_Long_deg into Facteur_Omb_Hor.
        If (Def_Capteur = 0) Then
            Dim AngleIntermH As Double
            Dim AngleIntermBas As Double
            Dim KLIntermH As Double
            Dim KLIntermBas As Double
            ' The ranges share their ends and Select Case takes the first match, so exactly 10°
            ' uses the 0 to 10 band. Angles above 90° or NaN fall to Case Else, whose zero bounds
            ' give a factor of 0.
            Select Case AI_Loc_Larg_deg
                Case 0 To 10
                    AngleIntermBas = 0
                    AngleIntermH = 10
                    KLIntermBas = 1
                    KLIntermH = KT_10
                Case 10 To 20
                    AngleIntermBas = 10
                    AngleIntermH = 20
                    KLIntermBas = KT_10
                    KLIntermH = KT_20
                Case 20 To 30
                    AngleIntermBas = 20
                    AngleIntermH = 30
                    KLIntermBas = KT_20
                    KLIntermH = KT_30
                Case 30 To 40
                    AngleIntermBas = 30
                    AngleIntermH = 40
                    KLIntermBas = KT_30
                    KLIntermH = KT_40
                Case 40 To 50
                    AngleIntermBas = 40
                    AngleIntermH = 50
                    KLIntermBas = KT_40
                    KLIntermH = KT_50
                Case 50 To 60
                    AngleIntermBas = 50
                    AngleIntermH = 60
                    KLIntermBas = KT_50
                    KLIntermH = KT_60
                Case 60 To 70
                    AngleIntermBas = 60
                    AngleIntermH = 70
                    KLIntermBas = KT_60
                    KLIntermH = KT_70
                Case 70 To 80
                    AngleIntermBas = 70
                    AngleIntermH = 80
                    KLIntermBas = KT_70
                    KLIntermH = KT_80
                Case 80 To 90
                    AngleIntermBas = 80
                    AngleIntermH = 90
                    KLIntermBas = KT_80
                    KLIntermH = KT_90
                Case Else
                    AngleIntermBas = 80
                    AngleIntermH = 90
                    KLIntermBas = 0
                    KLIntermH = 0
            End Select
            ' Linear interpolation between band ends, with 1 at 0°. For example, 25° with KT_20 =
            ' 0.95 and KT_30 = 0.90 gives 0.5 × (0.90 - 0.95) + 0.95 = 0.925.
            Facteur_Omb_Lat = ((AngleIntermBas - AI_Loc_Larg_deg) / (AngleIntermBas - AngleIntermH)) * (KLIntermH - KLIntermBas) + KLIntermBas
            '--- Calcul du facteur d'ombrage horizontal
            Select Case AI_Loc_Long_deg
                Case 0 To 10
                    AngleIntermBas = 0
                    AngleIntermH = 10
                    KLIntermBas = 1
                    KLIntermH = KL_10
                Case 10 To 20
                    AngleIntermBas = 10
                    AngleIntermH = 20
                    KLIntermBas = KL_10
                    KLIntermH = KL_20
                Case 20 To 30
                    AngleIntermBas = 20
                    AngleIntermH = 30
                    KLIntermBas = KL_20
                    KLIntermH = KL_30
                Case 30 To 40
                    AngleIntermBas = 30
                    AngleIntermH = 40
                    KLIntermBas = KL_30
                    KLIntermH = KL_40
                Case 40 To 50
                    AngleIntermBas = 40
                    AngleIntermH = 50
                    KLIntermBas = KL_40
                    KLIntermH = KL_50
                Case 50 To 60
                    AngleIntermBas = 50
                    AngleIntermH = 60
                    KLIntermBas = KL_50
                    KLIntermH = KL_60
                Case 60 To 70
                    AngleIntermBas = 60
                    AngleIntermH = 70
                    KLIntermBas = KL_60
                    KLIntermH = KL_70
                Case 70 To 80
                    AngleIntermBas = 70
                    AngleIntermH = 80
                    KLIntermBas = KL_70
                    KLIntermH = KL_80
                Case 80 To 90
                    AngleIntermBas = 80
                    AngleIntermH = 90
                    KLIntermBas = KL_80
                    KLIntermH = KL_90
                Case Else
                    AngleIntermBas = 80
                    AngleIntermH = 90
                    KLIntermBas = 0
                    KLIntermH = 0
            End Select
            Facteur_Omb_Hor = ((AngleIntermBas - AI_Loc_Long_deg) / (AngleIntermBas - AngleIntermH)) * (KLIntermH - KLIntermBas) + KLIntermBas
        Else
            'pas de correction longitudinale
            Facteur_Omb_Lat = 1 - ((Math.Tan(AI_Loc_Larg / 2)) ^ 3)
            Facteur_Omb_Hor = 1 - ((Math.Tan(AI_Loc_Long / 2)) ^ 3)

            '----- Calcul du fact. d'omb globave lié au capteur

            Dim Thetab As Double    'angle d'incidence réel

            ' Diffuse and reflected light use one fixed 60° angle, so Kd ≈ 0.808. Kd is assigned
            ' only in this branch; with Def_Capteur = 0 the GValoH formula reads Kd as it already
            ' stands.
            Thetab = 60 / 180 * Math.PI  'valeur moyenne calculée par le CSTB
            'modif du 25 avril 2008

            'facteur pour la diffusion
            Kd = 1 - ((Math.Tan(Thetab / 2)) ^ 3)
        End If
        'Calcul du facteur global brut du capteur sur la course du soleil
        KT = Facteur_Omb_Lat * Facteur_Omb_Hor

        ' This uses the same split as GCaptH, with the beam terms scaled by KT and the sky and
        ' ground terms by Kd. Unlike GCaptH it is not clamped at zero.
        GValoH(Heure) = (Phi * CorrIncid * KT) + (Gd(Heure) * Rb_beam * CorrIncid * KT) + (Gd(Heure) * (1 - Rb_beam) * (1 + Math.Cos(ThetaZ)) / 2 * Kd) + (G(Heure) * Albedo * (1 - Math.Cos(ThetaZ)) / 2 * Kd) 'Calcul du facteur global brut du capteur sur la course du soleil

        'Température proportionnelle au producible solaire 
        '1ère Température pour le CCP
        Dim TProd As Double
        ' Collector equation at fluid temperature T1_Productible: optical gain on the shaded
        ' GValoH, minus linear, quadratic, wind and fourth-power losses, plus long-wave exchange
        ' with the sky. The wind term WS10m / 2 - 3 is 0 at 6 m/s and -3 in still air. The a6 term
        ' uses the unshaded GCaptH. Results below 0 become 0.
        TProd = GValoH(Heure) * Coef_eta0
        TProd -= Coef_a1 * ((T1_Productible) - (T2m(Heure)))
        TProd -= Coef_a2 * ((T1_Productible - T2m(Heure)) ^ 2)
        TProd -= Coef_a3 * ((WS10m(Heure)) / 2 - 3) * (T1_Productible - T2m(Heure))
        TProd += Coef_a4 * (IR(Heure) - (Sigma * ((T2m(Heure) + 273.15) ^ 4)))
        TProd -= Coef_a6 * ((WS10m(Heure)) / 2 - 3) * (GCaptH(Heure))
        TProd -= Coef_a7 * ((WS10m(Heure)) / 2 - 3) * (IR(Heure) - (Sigma * ((T2m(Heure) + 273.15) ^ 4)))
        TProd -= Coef_a8 * ((T1_Productible - T2m(Heure)) ^ 4)
        If TProd < 0 Then TProd = 0
        'determination du producible selon la température entrée de la boucle primaire (T1) 
        ProductibleH_T1(Heure) = TProd
        '2ème Température pour le CCP
        TProd = GValoH(Heure) * Coef_eta0
        TProd -= Coef_a1 * ((T2_Productible) - (T2m(Heure)))
        TProd -= Coef_a2 * ((T2_Productible - T2m(Heure)) ^ 2)
        TProd -= Coef_a3 * ((WS10m(Heure)) / 2 - 3) * (T2_Productible - T2m(Heure))
        TProd += Coef_a4 * (IR(Heure) - (Sigma * ((T2m(Heure) + 273.15) ^ 4)))
        TProd -= Coef_a6 * ((WS10m(Heure)) / 2 - 3) * (GCaptH(Heure))
        TProd -= Coef_a7 * ((WS10m(Heure)) / 2 - 3) * (IR(Heure) - (Sigma * ((T2m(Heure) + 273.15) ^ 4)))
        TProd -= Coef_a8 * ((T2_Productible - T2m(Heure)) ^ 4)
        If TProd < 0 Then TProd = 0
        'determination du producible selon la température demandée pour l'eau (T2) 
        ProductibleH_T2(Heure) = TProd
        '3ème Température pour le CCP
        TProd = GValoH(Heure) * Coef_eta0
        TProd -= Coef_a1 * ((T3_Productible) - (T2m(Heure)))
        TProd -= Coef_a2 * ((T3_Productible - T2m(Heure)) ^ 2)
        TProd -= Coef_a3 * ((WS10m(Heure)) / 2 - 3) * (T3_Productible - T2m(Heure))
        TProd += Coef_a4 * (IR(Heure) - (Sigma * ((T2m(Heure) + 273.15) ^ 4)))
        TProd -= Coef_a6 * ((WS10m(Heure)) / 2 - 3) * (GCaptH(Heure))
        TProd -= Coef_a7 * ((WS10m(Heure)) / 2 - 3) * (IR(Heure) - (Sigma * ((T2m(Heure) + 273.15) ^ 4)))
        TProd -= Coef_a8 * ((T3_Productible - T2m(Heure)) ^ 4)
        If TProd < 0 Then TProd = 0
        'determination du producible selon la température demandée pour le stockage (T3) 
        ProductibleH_T3(Heure) = TProd

    End Sub

    Private Sub Calcul_TEF()
        Dim Tmoy As Single = 0
        Dim mois As Integer

        Dim TextMin As Single = Text_(0)
        Dim TextMax As Single = Text_(0)

        'Calcul des temp max et min extérieures
        For mois = 1 To 12
            ' Tmoy is the day-weighted annual mean, which assumes Tab_LongMois(1..12) sums to 365.
            Tmoy += Text_(mois) * Tab_LongMois(mois)
            If Text_(mois) < TextMin Then TextMin = Text_(mois)
            If Text_(mois) > TextMax Then TextMax = Text_(mois)

        Next

        Tmoy = Tmoy / 365
        'Calcul de la TEF à partir de la fonction de base
        For mois = 1 To 12
            ' Mean of monthly and annual air temperature plus 3: Text_ 5 and Tmoy 12 give 11.5.
            TEF(mois) = (Text_(mois) + Tmoy) / 2 + 3
        Next

        'Spécificité du modèle CSTB avec 3 villes de reference
        If CalculTEFLille.Checked = True Then
            TEF(1) = 9.61
            TEF(2) = 9.1
            TEF(3) = 9.58
            TEF(4) = 10.95
            TEF(5) = 12.85
            TEF(6) = 14.78
            TEF(7) = 16.21
            TEF(8) = 16.76
            TEF(9) = 16.26
            TEF(10) = 14.87
            TEF(11) = 12.95
            TEF(12) = 11.04
        End If

        If CalculTEFNantes.Checked = True Then
            TEF(1) = 12.04
            TEF(2) = 11.66
            TEF(3) = 12.19
            TEF(4) = 13.54
            TEF(5) = 15.33
            TEF(6) = 17.1
            TEF(7) = 18.37
            TEF(8) = 18.78
            TEF(9) = 18.23
            TEF(10) = 16.86
            TEF(11) = 15.06
            TEF(12) = 13.3
        End If


        If CalculTEFMarseille.Checked = True Then
            TEF(1) = 14.47
            TEF(2) = 14.17
            TEF(3) = 15.28
            TEF(4) = 17.59
            TEF(5) = 20.48
            TEF(6) = 23.16
            TEF(7) = 24.91
            TEF(8) = 25.26
            TEF(9) = 24.1
            TEF(10) = 21.76
            TEF(11) = 18.87
            TEF(12) = 16.21
        End If


    End Sub

    Private Sub Calcul_Emaxi()
        Dim Mois As Integer
        Dim jour As Single
        Dim declinaison As Single
        Dim declinaison_rad As Single
        Dim Latitude_rad As Single

        For Mois = 1 To 12
            jour = Tab_JourRef(Mois)
            'calcul de la déclinaison en degrés
            declinaison = 23.45 * Math.Sin(((360 * (284 + jour)) / 365.0) * Math.PI / 180)
            'passage en radians
            declinaison_rad = ((declinaison * Math.PI) / 180)
            'passage en radians
            Latitude_rad = ((Latitude * Math.PI) / 180)
            'Calcul du producible electrique maximum
            If Latitude > 0 Then  'Cas de l'hémisphère Nord
                ' Latitude 45 with declination 0 gives 650 + 800 × sin(1.8 × 15°) ≈ 650 + 800 ×
                ' 0.454 ≈ 1013.
                Emaxi(Mois) = 650 + 800 * Math.Sin(1.8 * ((Math.PI / 3) - Latitude_rad + declinaison_rad))
            Else
                ' Absolute latitude and the opposite sign of declination mirror the seasons.
                ' Latitude = 0 also takes this branch.
                Emaxi(Mois) = 650 + 800 * Math.Sin(1.8 * ((Math.PI / 3) - Math.Abs(Latitude_rad) - declinaison_rad))
            End If
        Next

    End Sub

    '****************************************************************
    'Fonction d'éfinissant les paramètres de l'installation sur Soleil
    '****************************************************************
    Private Sub CalculInstallation()

        ' The order matters: Calcul_K_Global reads Kcapt set here, and
        ' Calcul_Efficacite_Boucle_Primaire reads K set by Calcul_K_Global.
        ' Calcul_KEch_ET reads SCapt, also set by Calcul_K_Global.
        Calcul_B_K_Capteur()
        Calcul_DS_Ballon()
        Calcul_K_Global()
        Calcul_KEch_ET()
        Calcul_Efficacite_Boucle_Primaire()

    End Sub

    Private Sub Calcul_B_K_Capteur()

        Dim Mois As Integer
        Dim U As Single
        For Mois = 1 To 12
            U = (VVent(Mois) / 2) - 3
            'Determination des coefficients B et K de la formule linéaire du capteur 
            Bcapt(Mois) = Coef_eta0 + (Coef_a4 * GLO(Mois) / GHori(Mois)) - (Coef_a6 * U) - (Coef_a7 * U * GLO(Mois) / GHori(Mois))
            ' The quadratic loss is linearised at a fixed 40 K difference: a1 = 3.5, a2 = 0.015
            ' and U = 0 give 4.1.
            Kcapt(Mois) = Coef_a1 + 40 * Coef_a2 + Coef_a3 * U
            Bc(Mois) = Bcapt(Mois)
            Kc(Mois) = Kcapt(Mois)
        Next

    End Sub

    Private Sub Calcul_DS_Ballon()

        'calcul de la surface du ballon de stockage
        'hypothese de calcul : H/d = 2
        Dim hsd As Single = 2
        ' A cylinder with height twice its diameter holds π d³ / 2, so d = (2V / π)^(1/3) with
        ' Stock_VolUni in litres. 300 L gives d ≈ 0.576 m and a height of about 1.15 m.
        Dim diametre_ballon As Single = ((4 * Stock_VolUni / 1000) / Math.PI / hsd) ^ (1 / 3)
        Dim hauteur_ballon As Single = hsd * diametre_ballon
        ' Two end discs plus the side: about 0.52 + 2.08 ≈ 2.61 m² for 300 L.
        Dim Surface_lat_ballon As Single = (Math.PI * (diametre_ballon ^ 2)) / 2 + Math.PI * hauteur_ballon * diametre_ballon
        Dim Cond_Therm_Isol As Single
        Dim RT As Single
        'simplification du type de calcul du modele CSTB 
        If Stock_NatureIsol = 0 Then
            Cond_Therm_Isol = 0.04
        Else
            Cond_Therm_Isol = 0.03
        End If
        ' For example, 50 mm at a conductivity of 0.04 gives 1.25 m²K/W.
        Dim Eiso As Single = (Stock_EpIsol / 1000) / Cond_Therm_Isol
        'Hypothese du CSTB
        Dim Ecu As Single = 10
        ' With the 1/10 surface term this gives 1/(1.25 + 0.1) ≈ 0.74 W/m²K, about 1.93 W/K for
        ' 300 L.
        RT = 1 / (Eiso + (1 / Ecu))
        'Calcul des deperditions sur la base du CSTB pour un ballon
        Stock_DS = RT * Surface_lat_ballon
        ' Small tanks are weighted up: 300 L gives 1.1 + 0.167 ≈ 1.27. Stock_VolUni must be
        ' non-zero.
        Dim Facteur_Deperd_Ballon As Single = (1.1 + (50 / Stock_VolUni))
        Stock_DS = Facteur_Deperd_Ballon * Stock_DS * NbBallon
        ' Calcul du volume total de stockage.
        Stock_Volume = NbBallon * Stock_VolUni
        'On conserve la valeur du "Stock_DS" avant la déclaration du volume de stockage additionel (Backup et chauffage)
        Stock_DS_ET = Stock_DS

        ' 0 - Si il n'y pas d'energie d'appoint : 
        If VarianteStockage = 1 And VarianteStockageET = 1 Then
            Dim KL_IME_ET As Single
            Dim L_IME_ET As Single
            Dim Stock_DS_ET_t As Single
            ' Cas d'un stockage avec immm
            If DefET_Circuit = 0 Then
                L_IME_ET = 20
                KL_IME_ET = 0.3
                ' The default pipe loss is 20 × 0.3 = 6 W/K. It is added only to Stock_DS_ET;
                ' Stock_DS keeps the tanks alone.
                Stock_DS_ET_t = L_IME_ET * KL_IME_ET
            Else
                Stock_DS_ET_t = DefETCircuit_Long * DefETCircuit_KL
            End If
            Stock_DS_ET += Stock_DS_ET_t
        End If

    End Sub

    Private Sub Calcul_K_Global()

        'Débit primaire
        SCapt = Scapt_Uni * NbCapteurs
        ' For example, 10 m² gives 5 + 5 = 10.
        If DefPrimaire = 0 Then
            KtPrim = 5 + 0.5 * SCapt 'Debit primaire spécifique au KT
        Else
            KtPrim = Primaire_Long * Primaire_KL
        End If

        'Si l'option 5 est choisie (TRNSYS) alors on calcule le KpRIM par une formule TRNSYS
        If CalculKTTRNSYS.Checked = True Then
            'Valeur 40 légèrement modifiée pour obtenir le même résultat
            Dim Debit_Spe As Single = 40
            Dim VDOT As Single 'débit global
            Dim D1 As Single 'Diamètre MA
            Dim Ep_Isol As Single  'Epaisseur d'isolant
            Dim KDOT As Single  'Facteur de perte de charge

            VDOT = Debit_Spe * SCapt
            ' Pipe diameter for the flow at 0.5 m/s: 10 m² gives 400 per hour, 1.11e-4 m³/s, a
            ' section of 2.22e-4 m² and D1 ≈ 0.0168 m.
            D1 = (VDOT / 1000 / 3600 / 0.5 * 4 / 3.1415) ^ 0.5
            ' The TRNSYS formula takes a 100 m loop, without touching the Primaire_Long field.
            Dim Primaire_LongTRNSYS As Single = 100
            Ep_Isol = D1
            ' Conduction through insulation as thick as D1 at conductivity 0.04, plus an outer
            ' surface term.
            KDOT = 1 / (((Math.Log((D1 + (2 * Ep_Isol)) / D1) / 0.04) / 2) + (0.1 / (D1 + (2 * Ep_Isol)))) / D1
            KtPrim = Math.PI * D1 * Primaire_LongTRNSYS * KDOT

        End If

        Dim Mois As Integer
        For Mois = 1 To 12
            ' Loop loss is spread per collector m²: 4.1 + 10 / 10 = 5.1. SCapt must be non-zero.
            K(Mois) = Kcapt(Mois) + (KtPrim / SCapt)
        Next

    End Sub

    'fonction permettant de déterminer les performances de l'échangeur capteur primaire
    Private Sub Calcul_Efficacite_Boucle_Primaire()
        'Hypothèse de 40 £/m2 /RV c: le BilanKt correspond à un product=900kWh/n/an
        Dim BilanKT As Single = 40
        Dim etap0 As Single = 0.9
        Dim KEch As Single
        Dim Mois As Integer
        Dim KT As Single
        Dim Keq_Ech As Single
        Dim epsilon_Ech As Single


        '*******************************************************
        'Déclaration du facteur KT du BALLON utilisé pour 
        'la vérification de la formule BILKT=40*SCAPT
        '*******************************************************
        '0 - Modèle CSTB
        '1 - TRNSYS

        If VarianteEchangeurPrimaire = 0 Then 'Ne depend pas du débit comme dans le cas de DIN4708
            If DefEch = 0 Then
                KEch = 50
            Else
                KEch = KEchSpe
            End If
        Else
            If DefEch = 0 Then
                KEch = 100
            End If

            'KE en W/K
            If DefEch = 1 Then
                KEch = KEchSpe
            End If
            If DefEch = 2 Then
                ' EchExt_TPrimOut must differ from EchExt_TSecIn.
                KEch = EchExt_PuisSpe / (EchExt_TPrimOut - EchExt_TSecIn)
            End If

        End If

        '**************************************************
        '2. Définition du rapport débit/K pour chaque mois
        '**************************************************

        For Mois = 1 To 12
            ' K = 5.1 gives KT ≈ 7.84. With KEch = 50 the CSTB branch gives Keq_Ech = 0.8, S ≈
            ' 0.989, R ≈ 1.102 and Etap ≈ 0.808.
            KT = BilanKT / K(Mois)

            'Détermination du rapport R qui est le rapport entre l'echangeur primaire et le ballon

            '*************************************
            '1. Modèle CSTB
            '*************************************
            If (VarianteEchangeurPrimaire = 0) Then

                'Détermination de Keq en £/K avant calculer R
                Keq_Ech = BilanKT / KEch
                'Calcul de S
                Dim S As Single = 1 - (1 / ((2 * KT) + (12 * KT * Keq_Ech)))
                'Calcul de R
                Dim R As Single = 1 + (Keq_Ech / KT)
                'Calcul efficacite boucle primaire
                Etap(Mois) = (etap0 * S) / R
            Else
                '*************************************
                'Cas de TRNSYS (formule avec l'effectivité de l'échangeur)

                epsilon_Ech = (KEch / (KEch + BilanKT))
                Etap(Mois) = (KT / ((1 / epsilon_Ech) + (1 / (Math.Exp(1 / KT) - 1)))) * etap0
            End If
        Next

    End Sub

    ''' <summary>
    ''' KEch_ET stays 0 unless VarianteStockage = 1. Definition option 0 gives 50 (immersed) or 100
    ''' (external) W/K per m² of collector, option 1 the value entered.
    ''' </summary>
    Private Sub Calcul_KEch_ET()
        KEch_ET = 0
        'Si pas de stockage Backup
        If VarianteStockage = 1 Then
            'Pas d'Electrique en TBP
            If VarianteStockageET = 0 Then
                ' 1- Si le Backup a une résistance immmergée : 
                'Combo12, Combo13, Combo 112
                ' Si on choisit l'option CSTB
                If DefET_EchImm = 0 Then
                    KEch_ET = 50 * SCapt
                Else
                    KEch_ET = ET_KEchImmSpe
                End If
                ' 2- Si le Backup a un echangeur externe : 
                'Combo21, Combo 121,
            Else
                ' Si on choisit l'option CSTB
                If DefET_EchExt = 0 Then
                    'Si le Backup a un échangeur de technologie inconnu
                    KEch_ET = 100 * SCapt
                Else
                    KEch_ET = ET_KEchExtSpe
                End If
            End If
        End If
    End Sub

    Private Sub CalculBesoins()
        ' Calcul_BesoinsBouclage averages BesoinsECS, so ECS comes first. Every step reads TEF, so
        ' Calcul_TEF must already have run.
        Calcul_BesoinsECS()
        Calcul_BesoinsChauffagePiscine()
        Calcul_BesoinsRenouvellementPiscine()
        Calcul_BesoinsBouclage()
    End Sub

    Private Sub Calcul_BesoinsECS()
        Dim mois As Integer
        'Calcul des besoins ECS a partir des besoins unitaires externes au logiciel
        For mois = 1 To 12
            'cas particulier où il n'y pas de EC, alors besoinsECs = 0
            If (VariantePiscine) = 3 Then
                BesoinsECS(mois) = 0
            Else
                ' CpECS 1.163, VECS 200 and TECS - TEF = 50 over 31 days give 1.163 × 200 × 50 ×
                ' 31 / 1000 ≈ 360.5.
                BesoinsECS(mois) = CpECS * VECS(mois) * (TECS(mois) - TEF(mois)) * Tab_LongMois(mois) / 1000
            End If
        Next

    End Sub

    Private Sub Calcul_BesoinsChauffagePiscine()
        Dim mois As Integer
        For mois = 1 To 12
            'Cas général sans piscine
            If (VariantePiscine = 0) Or (VariantePiscine = 1) Then
                ' Variant 1 has no pool heating, only hygiene renewal, which
                ' Calcul_BesoinsRenouvellementPiscine computes.
                BesoinsChauffagePiscine(mois) = 0
            Else
                'Cas général avec piscine
                If Def_Piscine = 1 Then
                    'Appel au fichier existant
                    BesoinsChauffagePiscine(mois) = Piscine_Besoins(mois)
                Else
                    'calcul detaillé
                    Calcul_BesoinsChauffagePiscine_Detail(mois)
                End If
            End If
        Next

    End Sub

    '-----------------------------------------------------
    ' Calcul du chauffage de la piscine à partir 
    ' des besoins informés par le modèle
    '-----------------------------------------------------
    Private Sub Calcul_BesoinsChauffagePiscine_Detail(ByVal Mois As Single)

        Dim Taux_absorbtion As Single
        Dim Temp As Single
        Dim Humidite_Air, vitesse_vent As Single
        Dim resistance_flux_IR_couv, resistance_totale_couv As Single


        If Piscine_Situation = 0 Then 'cas découvert
            Temp = Text_(Mois)
            Humidite_Air = HR(Mois)
            If Piscine_Exposition = 0 Then vitesse_vent = 1 Else vitesse_vent = VVent(Mois)
        Else  'cas couvert
            ' A covered pool replaces the weather with indoor temperature, 65 % humidity and 0.1
            ' air speed.
            Temp = Piscine_TempInt
            Humidite_Air = 65
            vitesse_vent = 0.1
        End If


        'taux d'absorbtion
        '2 - Infrarouge
        Taux_absorbtion = 0.95


        Dim pvs As Single
        Dim patm As Single = 101.3

        'Calcul par la méthode ASHRAE
        '1 - calcul de la pression partielle saturante ASHRAE 84.02 (16.51 page 2.22 ETS 2000-CSTB) 
        pvs = (16.1 * Math.Log(Humidite_Air * 6.31 * Math.Exp(Temp / 15.5))) - 104.5
        '2 - calcul de w : 2.23 ETS 2000 page 2.23 CSTB
        Dim W As Single
        W = (0.004 * pvs) + 0.8

        'Calcul de la convection à travers la couverture
        'Calcul du flux IR à travers la couverture
        Dim FluxIR_couv As Single
        FluxIR_couv = 0.024 * Sigma * ((Taux_absorbtion * ((TPiscine(Mois) + 273.15) ^ 4)) - (W * ((Temp + 273.15) ^ 4)))
        'Ashrea page 6.5 Table 4
        Dim pvioc As Single
        pvioc = 631 * Math.Exp(TPiscine(Mois) / 15.5)
        Dim pvic As Single
        pvic = ((Humidite_Air / 100) * 631) * Math.Exp(Temp / 15.5)
        Dim FluxConv_couv As Single

        If Piscine_Situation = 0 Then
            'Hypothese pour le choix du modele de vent
            FluxConv_couv = 0.00186 * ((1 + (vitesse_vent / 1.5))) * (pvioc - pvic)
        Else
            Dim U_non_abrite As Single = 1
            FluxConv_couv = 0.0025 * (U_non_abrite) * (pvioc - pvic)
        End If
        Dim FluxConv_non_couv As Single
        FluxConv_non_couv = 0.024 * (5.7 + (3.8 * vitesse_vent)) * (TPiscine(Mois) - Temp)

        Dim Flux_solaire As Single

        'Calcul de l'apport solaire
        If Piscine_Situation = 0 Then
            ' Monthly horizontal irradiation is spread per day, and 90 % of it counts as gain.
            Flux_solaire = 0.9 * GHori(Mois) / Tab_LongMois(Mois)
        Else
            Flux_solaire = 0
        End If

        'Calcul du flux de chaleur total couverture
        Dim Flux_total_couv As Single
        Flux_total_couv = FluxIR_couv + FluxConv_couv + FluxConv_non_couv

        'NB : calcul de la résistance thermique du flux infrarouge
        resistance_flux_IR_couv = (FluxConv_non_couv + FluxIR_couv) / 0.024 / (TPiscine(Mois) - Temp)
        'calcul et obtention du coefficient de transfert global surfacique jour/nuit
        resistance_totale_couv = 1 / ((1 / resistance_flux_IR_couv) + (Piscine_ResistCouv))
        'Calcul du flux couverture nocturne
        Dim FluxNocturne_couv As Single
        'Attention au fcteur "0.2<=>20% Echange par convection  2010)
        FluxNocturne_couv = (0.2 * FluxConv_couv) + (resistance_totale_couv * (TPiscine(Mois) - Temp) * 0.024)

        'Calcul du flux total couvert/non couvert
        'Flux total piscine non couverte
        Dim Flux_total_non_couv As Single

        Flux_total_non_couv = Flux_total_couv

        'Flux total diurne (semi-couvert)
        Dim Flux_diurne As Single
        'divisé par 24 c.f. 2010 p175 et 170
        Flux_diurne = (((24 - Piscine_Couverture) / 24) * Flux_total_non_couv) + ((Piscine_Couverture / 24) * FluxNocturne_couv) - Flux_solaire

        'Calcul des flux de renouvellement
        Dim Flux_renouv As Single
        'Le renouvellement se doit d'être 'sensible' donc analogue à CpECS
        Flux_renouv = Piscine_Renouv / 100 * Piscine_Profondeur * CpECS * (TPiscine(Mois) - TEF(Mois))

        'Calcul puissance de chauffe en kW et ajout des besoins de renouvellement
        BesoinsChauffagePiscine(Mois) = (Flux_diurne + (Flux_renouv)) * Tab_LongMois(Mois) * Piscine_Surface * Piscine_Ouverte(Mois)

        ' Solar gain can exceed losses, so negative needs become 0.
        If BesoinsChauffagePiscine(Mois) < 0 Then BesoinsChauffagePiscine(Mois) = 0

    End Sub

    Private Sub Calcul_BesoinsRenouvellementPiscine()

        Dim mois As Integer
        For mois = 1 To 12
            'Cas général sans Renouv Hygieniques
            If (VariantePiscine = 1) Then
                BesoinsRenPiscine(mois) = CpECS * VHyg(mois) * (TPisc(mois) - TEF(mois)) * Tab_LongMois(mois) / 1000
            Else
                BesoinsRenPiscine(mois) = 0
            End If
        Next

    End Sub

    Private Sub Calcul_BesoinsBouclage()
        Dim mois As Integer
        Dim TBallon As Single = 55 'Temperature Ballon (fournit)


        Dim TeauF As Single = 20 'Temperature Retour 

        Dim MoyBES As Single = 0
        'Calcul des besoins ECS 
        For mois = 1 To 12
            MoyBES += BesoinsECS(mois)
        Next
        ' Calcul des besoins de Bouclage
        For mois = 1 To 12
            'Cas général
            If (VarianteBouclage = 0) Then
                BesoinsBouclage(mois) = 0
            Else
                'Si il y a des besoins de bouclage
                'Calcul via le debit
                If Def_Bouclage = 0 Then
                    BesoinsBouclage(mois) = CpECS * Bouclage_Debit * Bouclage_DT * 0.024 * Tab_LongMois(mois)
                End If
                If Def_Bouclage = 1 Then
                    ' The loss is taken at a fixed 55 °C tank and 20 °C return.
                    BesoinsBouclage(mois) = Bouclage_Long * Bouclage_KL * (TBallon - TeauF) * 0.024 * Tab_LongMois(mois)
                End If
                If Def_Bouclage = 2 Then
                    ' Options 2, 3 and 4 take 50 %, 100 % and 150 % of the annual hot-water need,
                    ' spread by days: 3650 a year at 50 % over 31 days gives 155. Def_Bouclage
                    ' values above 4 leave BesoinsBouclage(mois) unchanged.
                    BesoinsBouclage(mois) = 0.5 * MoyBES / 365 * Tab_LongMois(mois)
                End If
                If Def_Bouclage = 3 Then
                    BesoinsBouclage(mois) = 1.0 * MoyBES / 365 * Tab_LongMois(mois)
                End If
                If Def_Bouclage = 4 Then
                    BesoinsBouclage(mois) = 1.5 * MoyBES / 365 * Tab_LongMois(mois)
                End If

            End If
        Next

    End Sub

    '*******************************************************************
    '*******Calcul du solaire ********************************************
    '*******Janvier 2006 ********************************************
    '*******************************************************************
    Private Sub CalculSolo()

        ' The layout is packed into three digits: pool variant in the hundreds, storage variant in
        ' the tens, loop variant in the units. Loop variant 1 is folded back to 0, so pool 1,
        ' storage 1, loop 1 gives 111 - 1 = 110 and runs CalculSolo_110. A code with no matching
        ' line below runs nothing and leaves the monthly results as they were.
        VarianteCalcul = VariantePiscine * 100 + VarianteStockage * 10 + VarianteBouclage
        If VarianteBouclage = 1 Then VarianteCalcul = VarianteCalcul - 1
        If VarianteCalcul = 0 Then CalculSolo_000()
        If VarianteCalcul = 2 Then CalculSolo_002()
        If VarianteCalcul = 3 Then CalculSolo_003()
        If VarianteCalcul = 10 Then CalculSolo_010()
        If VarianteCalcul = 12 Then CalculSolo_012()
        If VarianteCalcul = 13 Then CalculSolo_013()
        If VarianteCalcul = 100 Then CalculSolo_100()
        If VarianteCalcul = 102 Then CalculSolo_102()
        If VarianteCalcul = 103 Then CalculSolo_103()
        If VarianteCalcul = 110 Then CalculSolo_110()
        If VarianteCalcul = 112 Then CalculSolo_112()
        If VarianteCalcul = 113 Then CalculSolo_113()
        If VarianteCalcul = 200 Then CalculSolo_200()
        If VarianteCalcul = 202 Then CalculSolo_202()
        If VarianteCalcul = 203 Then CalculSolo_203()
        If VarianteCalcul = 210 Then CalculSolo_210()
        If VarianteCalcul = 212 Then CalculSolo_212()
        If VarianteCalcul = 213 Then CalculSolo_213()
        If VarianteCalcul = 300 Then CalculSolo_300()

    End Sub
    ' 0 - Pas de piscine, pas de stockage ET, pas de Bouclage
    Private Sub CalculSolo_000()
        Dim Mois As Integer
        For Mois = 1 To 12
            CalculSolo_000_Mois(SCapt, Mois)
        Next
    End Sub
    ''' <summary>
    ''' This also runs for loop variant 1, which is folded into 0. That is why FSAV divides by
    ''' BesoinsECS plus BesoinsBouclage.
    ''' </summary>
    Private Sub CalculSolo_000_Mois(ByVal Scapteur As Single, ByVal MoisEtudie As Single)

        Dim TCAP_BiDiurne
        Dim TCAP_Diurne
        Dim FG
        Dim F1 As Single


        'groupement des parametres formule page 4-13 et 4-14
        'TECS-TEF
        TCAP_BiDiurne = TECS(MoisEtudie) - TEF(MoisEtudie)
        'TextDiurne-TEF
        TCAP_Diurne = TextDiurne(MoisEtudie) - TEF(MoisEtudie)
        'Definition de C
        Dim C
        'Si la situation = 1 (dans le volume), alors prendre la Ton2 dans le substratum
        If (Stock_Situation = 0) Then
            C = Stock_Tenv - TEF(MoisEtudie)
        Else
            C = Text_(MoisEtudie) - TEF(MoisEtudie)
        End If
        'Calcul de X et Y formules page 4-13
        Dim x
        Dim Y

        ' TECS must differ from TEF, and GCapt, CorrIncidence, Etap and K must be non-zero.
        x = (BesoinsECS(MoisEtudie) * Emaxi(MoisEtudie)) / (GCapt(MoisEtudie) * CorrIncidence(MoisEtudie) * Scapteur * Etap(MoisEtudie) * K(MoisEtudie) * (TCAP_BiDiurne))
        Y = (TCAP_Diurne + (Emaxi(MoisEtudie) / (K(MoisEtudie) / Bcapt(MoisEtudie)))) / (TCAP_BiDiurne)

        ' Calcul de P formule page 4-14
        Dim P
        'Facteur pour tenir compte des deperditions des ballons
        P = 16.536 * Stock_DS / (VECS(MoisEtudie))
        ' Calcul de F1, F2 et F4
        Dim F4
        ' P weighs tank losses Stock_DS against the daily volume VECS.
        F1 = (1 / (1 + P)) * ((Y / (1 + x)) + ((P * C) / TCAP_BiDiurne))
        F2(MoisEtudie) = F1 'calcul du taux de recouvrement partiel du solaire
        F4 = (VECS(MoisEtudie) / (Y * Stock_Volume)) * (1 + (Y * TCAP_BiDiurne) / 80)

        ' F2 = 1 and F4 = 0.5 give 1 + 2 / 6.389 + 0.05 ≈ 1.363, so FECS ≈ 0.857. F2 = 0 makes the
        ' middle term infinite and FECS 0.
        FG = 1 + 2 / (Math.Exp(2 * F2(MoisEtudie) ^ 2) - 1) + 0.2 * F4 ^ 2

        'Calcul du taux de couverture solaire
        FECS(MoisEtudie) = Math.Sqrt(1 / FG)

        If FECS(MoisEtudie) < 0 Then FECS(MoisEtudie) = 0
        If FECS(MoisEtudie) > 1 Then FECS(MoisEtudie) = 1

        'Calcul des besoins énergétiques externes
        ESU(MoisEtudie) = FECS(MoisEtudie) * BesoinsECS(MoisEtudie)
        'Calcul des besoins annuels en kWh
        FSAV(MoisEtudie) = ESU(MoisEtudie) / (BesoinsECS(MoisEtudie) + BesoinsBouclage(MoisEtudie))

    End Sub
    Private Sub CalculSolo_002()
        Dim Mois As Integer
        For Mois = 1 To 12
            CalculSolo_002_Mois(SCapt, Mois)
        Next
    End Sub


End Class
