' Estimates, month by month for months 1 to 12, how much of a hot-water and pool heating load a
' solar installation covers, and shows the results in a grid and a text box. Each CalculSolo
' routine reads shared per-month arrays (temperatures, irradiation, collector coefficients, needs)
' and writes the shared outputs F2, FECS, ESU, ESU_Piscine and FSAV. The 2xx routines split the
' collector area between a hot-water routine and CalculPiscine and add their ESU results, while
' CalculSolo_300 sends the whole area to CalculPiscine. Affichage only reads these arrays, so a
' calculation routine has to run first for the display to show current figures.
Partial Public Class Solo2025Noyau
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Hot-water case where the VHyg volume is folded into an equivalent hot-water volume. For each
    ''' month it runs the F2/beta correlation twice: once against the cold-water temperature TEF,
    ''' then again with TEF raised by the exchanger offset MoyLogDeltaT derived from the first
    ''' result and with Stock_DS_ET as the loss coefficient. The second fraction then gets the
    ''' hydraulic correction, and only the second-pass F2, FECS and ESU survive.
    ''' </summary>
    Private Sub CalculSolo_110()

        Dim MoisEtudie As Integer
        Dim DeltaT As Single
        Dim DeltaTDiurne As Single
        Dim DeltaText_ As Single
        Dim NTU As Single
        Dim terme_a As Single
        Dim terme_b As Single
        Dim terme_c As Single
        Dim beta As Single
        Dim Cm As Single
        Dim VEquivalent As Single
        Dim X1ECS As Single
        Dim Efficacite As Single

        Dim HPa As Single
        Dim HPb As Single

        Dim HPh As Single
        Dim HPc As Single
        Dim HPd As Single
        Dim Poly_Hydraulique As Single

        ' Coefficients of the hydraulic correction applied at the end of each month;
        ' CalculSolo_113 repeats the same five values.
        HPa = 0.36
        HPb = 0.62
        HPc = 0.04
        HPd = 0.32
        HPh = -0.39

        For MoisEtudie = 1 To 12
            ' VHyg is scaled by the ratio of its temperature rise to the hot-water rise. Example:
            ' VECS 200, VHyg 100, TPisc 30, TEF 10, TECS 50 gives 200 + 100 × 20 / 40 = 250. TECS
            ' must differ from TEF.
            VEquivalent = VECS(MoisEtudie) + VHyg(MoisEtudie) * (TPisc(MoisEtudie) - TEF(MoisEtudie)) / (TECS(MoisEtudie) - TEF(MoisEtudie))
            ' Monthly load from volume, specific heat, temperature rise and days in the month.
            ' Example: CpECS 1, VEquivalent 250, rise 40, 30 days gives 250 × 40 × 30 / 1000 =
            ' 300.
            Cm = CpECS * VEquivalent * (TECS(MoisEtudie) - TEF(MoisEtudie)) * Tab_LongMois(MoisEtudie) / 1000.0
            DeltaT = TECS(MoisEtudie) - TEF(MoisEtudie)
            DeltaTDiurne = TextDiurne(MoisEtudie) - TEF(MoisEtudie)

            ' Stock_Situation 0 takes the fixed surroundings temperature Stock_Tenv for the store;
            ' any other value uses the month's Text_.
            If Stock_Situation = 0 Then
                DeltaText_ = Stock_Tenv - TEF(MoisEtudie)
            Else
                DeltaText_ = Text_(MoisEtudie) - TEF(MoisEtudie)
            End If

            ' terme_a compares the load with the collected energy (irradiation times incidence
            ' factor, area, Etap and K, scaled by DeltaT); zero irradiation or zero area makes the
            ' divisor 0.
            terme_a = Cm * Emaxi(MoisEtudie) / (GCapt(MoisEtudie) * CorrIncidence(MoisEtudie) * SCapt * Etap(MoisEtudie) * K(MoisEtudie) * DeltaT)
            ' terme_b is the diurnal temperature difference plus Emaxi × Bcapt / K, relative to
            ' DeltaT; beta below divides by it, so it must not be 0.
            terme_b = (DeltaTDiurne + Emaxi(MoisEtudie) / (K(MoisEtudie) / Bcapt(MoisEtudie))) / DeltaT
            ' terme_c grows with store losses and shrinks with volume. Example: Stock_DS 2 and
            ' VEquivalent 250 give 16.536 × 2 / 250 ≈ 0.132.
            terme_c = (16.536 * Stock_DS) / VEquivalent
            ' F2 is the weighted mean of terme_b / (1 + terme_a), with weight 1, and DeltaText_ /
            ' DeltaT, with weight terme_c, so larger losses pull it toward the surroundings ratio.
            F2(MoisEtudie) = (1 / (1 + terme_c)) * ((terme_b / (1 + terme_a)) + terme_c * DeltaText_ / DeltaT)
            ' beta grows with the ratio of equivalent volume to Stock_Volume and feeds the 0.2 ×
            ' beta² penalty in X1ECS.
            beta = VEquivalent / (terme_b * Stock_Volume) * (1 + terme_b * DeltaT / 80)
            ' For finite non-zero F2 both added terms are positive, so X1ECS exceeds 1 and
            ' the square root lies strictly between 0 and 1. When F2 is 0, Exp returns 1, the
            ' middle term is infinite and FECS becomes 0.
            X1ECS = 1 + 2 / (Math.Exp(2 * F2(MoisEtudie) ^ 2) - 1) + 0.2 * beta ^ 2
            ' Example: F2 1 and beta 0 give X1ECS ≈ 1 + 2 / 6.389 ≈ 1.313 and FECS ≈ 0.873; beta 1
            ' adds 0.2 and lowers FECS to about 0.813.
            FECS(MoisEtudie) = Math.Sqrt(1 / X1ECS)
            ' These clamps keep the first-pass value in 0..1; it is only used to build Tecs2
            ' below, and the ESU written next is overwritten at the end of the month.
            If FECS(MoisEtudie) < 0 Then FECS(MoisEtudie) = 0
            If FECS(MoisEtudie) > 1 Then FECS(MoisEtudie) = 1
            ESU(MoisEtudie) = FECS(MoisEtudie) * Cm


            Dim VECS2 As Single
            Dim Tecs2 As Single
            Dim Cm2 As Single
            Dim ESU_ET As Single
            Dim MoyLogDeltaT As Single

            ' Second pass: the first-pass fraction estimates how far the exchanger lifts the cold
            ' inlet above TEF. Since ESU_ET / Cm2 = Tecs2 - TEF, MoyLogDeltaT = Efficacite * FECS
            ' * DeltaT. Example: FECS 0.5, TECS 50, TEF 10, KEch_ET equal to Cm2 gives NTU 1,
            ' Efficacite 0.5 and MoyLogDeltaT 10.
            VECS2 = 1.75 * VEquivalent
            Tecs2 = TEF(MoisEtudie) + FECS(MoisEtudie) * (TECS(MoisEtudie) - TEF(MoisEtudie))
            Cm2 = VECS2 * CpECS
            ESU_ET = Cm2 * (Tecs2 - TEF(MoisEtudie))
            ' NTU / (1 + NTU) keeps Efficacite below 1 for positive KEch_ET; a zero KEch_ET gives
            ' MoyLogDeltaT 0, so the second pass sees the same temperature differences as the
            ' first.
            NTU = KEch_ET / Cm2
            Efficacite = NTU / (1 + NTU)
            MoyLogDeltaT = Efficacite * ESU_ET / Cm2

            DeltaT = TECS(MoisEtudie) - TEF(MoisEtudie)
            ' Only the diurnal and surrounding differences are shifted by MoyLogDeltaT. DeltaT
            ' keeps TEF as its base.
            DeltaTDiurne = TextDiurne(MoisEtudie) - (TEF(MoisEtudie) + MoyLogDeltaT)

            If Stock_Situation = 0 Then
                DeltaText_ = Stock_Tenv - (TEF(MoisEtudie) + MoyLogDeltaT)
            Else
                DeltaText_ = Text_(MoisEtudie) - (TEF(MoisEtudie) + MoyLogDeltaT)
            End If

            terme_a = Cm * Emaxi(MoisEtudie) / (GCapt(MoisEtudie) * CorrIncidence(MoisEtudie) * SCapt * Etap(MoisEtudie) * K(MoisEtudie) * DeltaT)
            terme_b = (DeltaTDiurne + Emaxi(MoisEtudie) / (K(MoisEtudie) / Bcapt(MoisEtudie))) / DeltaT
            ' The second pass uses the exchanger-side loss coefficient Stock_DS_ET instead of
            ' Stock_DS.
            terme_c = (16.536 * Stock_DS_ET) / VEquivalent
            F2(MoisEtudie) = (1 / (1 + terme_c)) * ((terme_b / (1 + terme_a)) + terme_c * DeltaText_ / DeltaT)
            beta = VEquivalent / (terme_b * Stock_Volume) * (1 + terme_b * DeltaT / 80)
            X1ECS = 1 + 2 / (Math.Exp(2 * F2(MoisEtudie) ^ 2) - 1) + 0.2 * beta ^ 2
            ' No clamp here; the range check comes after the hydraulic factor.
            FECS(MoisEtudie) = Math.Sqrt(1 / X1ECS)

            ' Factor = 1 + HPa × (Bcapt / Kcapt)^HPb × (HPc + HPd·F + HPh·F²). Example: FECS 0.5
            ' and Bcapt equal to Kcapt give 0.04 + 0.16 − 0.0975 = 0.1025, factor 1.0369, FECS
            ' about 0.518. Kcapt must be non-zero.
            Poly_Hydraulique = HPc + HPd * FECS(MoisEtudie) + HPh * FECS(MoisEtudie) ^ 2
            Poly_Hydraulique = 1 + HPa * (Bcapt(MoisEtudie) / Kcapt(MoisEtudie)) ^ HPb * Poly_Hydraulique
            FECS(MoisEtudie) = FECS(MoisEtudie) * Poly_Hydraulique

            ' The factor can push FECS outside 0..1, so it is clamped again before ESU is formed.
            If FECS(MoisEtudie) < 0 Then FECS(MoisEtudie) = 0
            If FECS(MoisEtudie) > 1 Then FECS(MoisEtudie) = 1

            ESU(MoisEtudie) = FECS(MoisEtudie) * Cm
            ' ESU is a share of Cm but FSAV divides by the sum of the three needs, so FSAV equals
            ' FECS only when that sum equals Cm.
            FSAV(MoisEtudie) = ESU(MoisEtudie) / (BesoinsECS(MoisEtudie) + BesoinsBouclage(MoisEtudie) + BesoinsRenPiscine(MoisEtudie))
        Next

    End Sub
    ''' <summary>
    ''' Same calculation as CalculSolo_110; it only delegates.
    ''' </summary>
    Private Sub CalculSolo_112()
        CalculSolo_110()
    End Sub

    ''' <summary>
    ''' Variant with a circulation loop (BesoinsBouclage). Each month runs the two-pass correlation
    ''' twice: with the loop, using TECS and a volume sized on the whole load, and without it, using
    ''' the temperature Tw and a volume sized on hot-water plus pool renewal needs. The two
    ''' fractions are blended with a weight taken from the loop's share of the load, then the
    ''' hydraulic correction of CalculSolo_110 is applied. Unlike CalculSolo_110, terme_a and ESU
    ''' use the total need BESOIN_V_ECS directly instead of Cm.
    ''' </summary>
    Private Sub CalculSolo_113()
        Dim MoisEtudie As Integer
        Dim DeltaT As Single
        Dim DeltaTDiurne As Single
        Dim DeltaText_ As Single
        Dim NTU As Single
        Dim terme_a As Single
        Dim terme_b As Single
        Dim terme_c As Single
        Dim beta As Single
        Dim X1ECS As Single
        Dim Efficacite As Single
        Dim FECS_AvecBouclage As Single
        Dim FECS_SansBouclage As Single

        Dim ParamA As Single
        Dim ParamB As Single
        Dim ParamC As Single
        Dim ParamD As Single
        Dim ParamE As Single
        Dim ParamF As Single
        Dim ParamG As Single
        Dim ParamH As Single
        Dim ParamI As Single
        Dim Poly_Hydraulique As Single

        Dim HPa As Single
        Dim HPb As Single
        Dim HPh As Single
        Dim HPd As Single
        Dim HPc As Single

        ' Parameters of the blend weight computed at the end of each month from Bcapt, Kcapt and
        ' the loop share.
        ParamA = -2.24
        ParamB = -0.09
        ParamC = -0.82
        ParamD = 3.13
        ParamE = 2
        ParamF = 0.09
        ParamG = 1.41
        ParamH = 0.09
        ParamI = 1.07

        HPa = 0.36
        HPb = 0.62
        HPc = 0.04
        HPd = 0.32
        HPh = -0.39

        For MoisEtudie = 1 To 12
            Dim CoefA As Single
            Dim CoefB As Single
            Dim CoefC As Single
            Dim Tw As Single
            Dim BESOIN_V_ECS As Single
            Dim VECS_BESOIN As Single
            Dim VECS_SansBouclage As Single

            BESOIN_V_ECS = BesoinsECS(MoisEtudie) + BesoinsBouclage(MoisEtudie) + BesoinsRenPiscine(MoisEtudie)
            ' Volume scaled to carry the whole load. Example: VECS 200, BesoinsECS 1000,
            ' BESOIN_V_ECS 1300 gives 260. BesoinsECS must not be 0.
            VECS_BESOIN = VECS(MoisEtudie) / BesoinsECS(MoisEtudie) * BESOIN_V_ECS
            ' Volume scaled without the loop need. Example: VECS 200, BesoinsECS 1000,
            ' BesoinsRenPiscine 100 gives 220.
            VECS_SansBouclage = VECS(MoisEtudie) / BesoinsECS(MoisEtudie) * (BesoinsECS(MoisEtudie) + BesoinsRenPiscine(MoisEtudie))
            ' A temperature: TEF plus the rise needed to deliver BESOIN_V_ECS with the no-loop
            ' volume. It replaces TECS as the hot side in the no-loop passes.
            Tw = TEF(MoisEtudie) + BESOIN_V_ECS / (CpECS * VECS_SansBouclage * Tab_LongMois(MoisEtudie)) * 1000

            ' First pair of passes: with the loop, hot side TECS.
            DeltaT = TECS(MoisEtudie) - TEF(MoisEtudie)
            DeltaTDiurne = TextDiurne(MoisEtudie) - TEF(MoisEtudie)

            If Stock_Situation = 0 Then
                DeltaText_ = Stock_Tenv - TEF(MoisEtudie)
            Else
                DeltaText_ = Text_(MoisEtudie) - TEF(MoisEtudie)
            End If

            terme_a = BESOIN_V_ECS * Emaxi(MoisEtudie) / (GCapt(MoisEtudie) * CorrIncidence(MoisEtudie) * SCapt * Etap(MoisEtudie) * K(MoisEtudie) * DeltaT)
            terme_b = (DeltaTDiurne + Emaxi(MoisEtudie) / (K(MoisEtudie) / Bcapt(MoisEtudie))) / DeltaT
            ' The loss term divides by VECS_BESOIN, so the larger loop-sized volume lowers
            ' terme_c.
            terme_c = (16.536 * Stock_DS) / (VECS_BESOIN)
            F2(MoisEtudie) = (1 / (1 + terme_c)) * ((terme_b / (1 + terme_a)) + terme_c * DeltaText_ / DeltaT)
            beta = (VECS_BESOIN) / (terme_b * Stock_Volume) * (1 + terme_b * DeltaT / 80)
            X1ECS = 1 + 2 / (Math.Exp(2 * F2(MoisEtudie) ^ 2) - 1) + 0.2 * beta ^ 2
            FECS_AvecBouclage = Math.Sqrt(1 / X1ECS)
            If FECS_AvecBouclage < 0 Then FECS_AvecBouclage = 0
            If FECS_AvecBouclage > 1 Then FECS_AvecBouclage = 1
            ' This ESU is replaced at the end of the month.
            ESU(MoisEtudie) = FECS_AvecBouclage * BESOIN_V_ECS

            Dim VECS2 As Single
            Dim Tecs2 As Single
            Dim Cm2 As Single
            Dim ESU_ET As Single
            Dim MoyLogDeltaT As Single

            ' Unlike CalculSolo_110, the exchanger volume here is 1.75 × VECS, not the load-scaled
            ' volume.
            VECS2 = 1.75 * VECS(MoisEtudie)
            Tecs2 = TEF(MoisEtudie) + FECS_AvecBouclage * (TECS(MoisEtudie) - TEF(MoisEtudie))
            Cm2 = VECS2 * CpECS
            ESU_ET = Cm2 * (Tecs2 - TEF(MoisEtudie))
            NTU = KEch_ET / Cm2
            Efficacite = NTU / (1 + NTU)
            MoyLogDeltaT = Efficacite * ESU_ET / Cm2

            DeltaT = TECS(MoisEtudie) - TEF(MoisEtudie)
            DeltaTDiurne = TextDiurne(MoisEtudie) - (TEF(MoisEtudie) + MoyLogDeltaT)

            If Stock_Situation = 0 Then
                DeltaText_ = Stock_Tenv - (TEF(MoisEtudie) + MoyLogDeltaT)
            Else
                DeltaText_ = Text_(MoisEtudie) - (TEF(MoisEtudie) + MoyLogDeltaT)
            End If

            terme_a = BESOIN_V_ECS * Emaxi(MoisEtudie) / (GCapt(MoisEtudie) * CorrIncidence(MoisEtudie) * SCapt * Etap(MoisEtudie) * K(MoisEtudie) * DeltaT)
            terme_b = (DeltaTDiurne + Emaxi(MoisEtudie) / (K(MoisEtudie) / Bcapt(MoisEtudie))) / DeltaT
            terme_c = (16.536 * Stock_DS_ET) / (VECS_BESOIN)
            F2(MoisEtudie) = (1 / (1 + terme_c)) * ((terme_b / (1 + terme_a)) + terme_c * DeltaText_ / DeltaT)
            beta = (VECS_BESOIN) / (terme_b * Stock_Volume) * (1 + terme_b * DeltaT / 80)
            X1ECS = 1 + 2 / (Math.Exp(2 * F2(MoisEtudie) ^ 2) - 1) + 0.2 * beta ^ 2
            FECS_AvecBouclage = Math.Sqrt(1 / X1ECS)
            If FECS_AvecBouclage < 0 Then FECS_AvecBouclage = 0
            If FECS_AvecBouclage > 1 Then FECS_AvecBouclage = 1

            ' Second pair of passes: no loop, DeltaT measured from TEF up to Tw, and the other
            ' differences return to plain TEF for this first pass.
            DeltaT = Tw - TEF(MoisEtudie)
            DeltaTDiurne = TextDiurne(MoisEtudie) - TEF(MoisEtudie)

            If Stock_Situation = 0 Then
                DeltaText_ = Stock_Tenv - TEF(MoisEtudie)
            Else
                DeltaText_ = Text_(MoisEtudie) - TEF(MoisEtudie)
            End If

            terme_a = BESOIN_V_ECS * Emaxi(MoisEtudie) / (GCapt(MoisEtudie) * CorrIncidence(MoisEtudie) * SCapt * Etap(MoisEtudie) * K(MoisEtudie) * DeltaT)
            terme_b = (DeltaTDiurne + Emaxi(MoisEtudie) / (K(MoisEtudie) / Bcapt(MoisEtudie))) / DeltaT
            terme_c = (16.536 * Stock_DS) / (VECS_SansBouclage)
            F2(MoisEtudie) = (1 / (1 + terme_c)) * ((terme_b / (1 + terme_a)) + terme_c * DeltaText_ / DeltaT)
            beta = (VECS_SansBouclage) / (terme_b * Stock_Volume) * (1 + terme_b * DeltaT / 80)
            X1ECS = 1 + 2 / (Math.Exp(2 * F2(MoisEtudie) ^ 2) - 1) + 0.2 * beta ^ 2
            FECS_SansBouclage = Math.Sqrt(1 / X1ECS)
            If FECS_SansBouclage < 0 Then FECS_SansBouclage = 0
            If FECS_SansBouclage > 1 Then FECS_SansBouclage = 1

            ' Exchanger offset for the no-loop case, built from the no-loop first pass and Tw.
            VECS2 = 1.75 * VECS_SansBouclage
            Tecs2 = TEF(MoisEtudie) + FECS_SansBouclage * (Tw - TEF(MoisEtudie))
            Cm2 = VECS2 * CpECS
            ESU_ET = Cm2 * (Tecs2 - TEF(MoisEtudie))
            NTU = KEch_ET / Cm2
            Efficacite = NTU / (1 + NTU)
            MoyLogDeltaT = Efficacite * ESU_ET / Cm2

            DeltaT = Tw - TEF(MoisEtudie)
            DeltaTDiurne = TextDiurne(MoisEtudie) - (TEF(MoisEtudie) + MoyLogDeltaT)

            If Stock_Situation = 0 Then
                DeltaText_ = Stock_Tenv - (TEF(MoisEtudie) + MoyLogDeltaT)
            Else
                DeltaText_ = Text_(MoisEtudie) - (TEF(MoisEtudie) + MoyLogDeltaT)
            End If

            terme_a = BESOIN_V_ECS * Emaxi(MoisEtudie) / (GCapt(MoisEtudie) * CorrIncidence(MoisEtudie) * SCapt * Etap(MoisEtudie) * K(MoisEtudie) * DeltaT)
            terme_b = (DeltaTDiurne + Emaxi(MoisEtudie) / (K(MoisEtudie) / Bcapt(MoisEtudie))) / DeltaT
            terme_c = (16.536 * Stock_DS_ET) / (VECS_SansBouclage)
            F2(MoisEtudie) = (1 / (1 + terme_c)) * ((terme_b / (1 + terme_a)) + terme_c * DeltaText_ / DeltaT)
            beta = (VECS_SansBouclage) / (terme_b * Stock_Volume) * (1 + terme_b * DeltaT / 80)
            X1ECS = 1 + 2 / (Math.Exp(2 * F2(MoisEtudie) ^ 2) - 1) + 0.2 * beta ^ 2
            FECS_SansBouclage = Math.Sqrt(1 / X1ECS)
            If FECS_SansBouclage < 0 Then FECS_SansBouclage = 0
            If FECS_SansBouclage > 1 Then FECS_SansBouclage = 1

            ' Since ^ binds tighter than /, each coefficient uses Bcapt divided by Kcapt raised to
            ' the parameter. Example: Bcapt 0.8, Kcapt 1 gives CoefA −2.312, CoefB 4.73, CoefC
            ' 1.482.
            CoefA = ParamA + ParamB * Bcapt(MoisEtudie) / Kcapt(MoisEtudie) ^ ParamC
            CoefB = ParamD + ParamE * Bcapt(MoisEtudie) / Kcapt(MoisEtudie) ^ ParamF
            CoefC = ParamG + ParamH * Bcapt(MoisEtudie) / Kcapt(MoisEtudie) ^ ParamI
            ' Weight of the with-loop fraction. With those coefficients a loop share of 0.6 gives
            ' about −0.09, clamped to 0; 0.7 gives about 0.48; 0.8 about 1.09, clamped to 1.
            ' BESOIN_V_ECS must not be 0.
            Poly_Hydraulique = CoefA + CoefB * (BesoinsBouclage(MoisEtudie) / BESOIN_V_ECS) ^ CoefC
            If Poly_Hydraulique < 0 Then Poly_Hydraulique = 0
            If Poly_Hydraulique > 1 Then Poly_Hydraulique = 1

            ' Linear blend. Example: weight 0.3, with-loop 0.4, no-loop 0.6 gives 0.12 + 0.42 =
            ' 0.54.
            FECS(MoisEtudie) = Poly_Hydraulique * FECS_AvecBouclage + (1 - Poly_Hydraulique) * FECS_SansBouclage

            ' Same hydraulic correction and clamp as at the end of CalculSolo_110.
            Poly_Hydraulique = HPc + HPd * FECS(MoisEtudie) + HPh * FECS(MoisEtudie) ^ 2
            Poly_Hydraulique = 1 + HPa * (Bcapt(MoisEtudie) / Kcapt(MoisEtudie)) ^ HPb * Poly_Hydraulique
            FECS(MoisEtudie) = FECS(MoisEtudie) * Poly_Hydraulique
            If FECS(MoisEtudie) < 0 Then FECS(MoisEtudie) = 0
            If FECS(MoisEtudie) > 1 Then FECS(MoisEtudie) = 1

            ESU(MoisEtudie) = FECS(MoisEtudie) * BESOIN_V_ECS

            ' The denominator is the same sum as BESOIN_V_ECS, so FSAV equals FECS up to rounding.
            FSAV(MoisEtudie) = ESU(MoisEtudie) / (BesoinsECS(MoisEtudie) + BesoinsBouclage(MoisEtudie) + BesoinsRenPiscine(MoisEtudie))

        Next

    End Sub
    ''' <summary>
    ''' Combined hot water and pool: each month the collector area is split between the hot-water
    ''' routine CalculSolo_000_Mois and CalculPiscine in proportion to their needs, and the two ESU
    ''' values are added. CalculSolo_202, 203, 210, 212 and 213 follow the same steps with another
    ''' hot-water routine.
    ''' </summary>
    Private Sub CalculSolo_200()
        Dim MoisEtudie As Integer


        For MoisEtudie = 1 To 12
            Dim Scapteur As Single
            Dim Scapteur_Piscine As Single

            ' Example: SCapt 10, BesoinsECS 3000, BesoinsChauffagePiscine 1000 gives 7.5 for hot
            ' water and 2.5 for the pool. When both needs are 0 the share is NaN, both tests below
            ' fail and both ESU entries are set to 0.
            Scapteur = SCapt * BesoinsECS(MoisEtudie) / (BesoinsECS(MoisEtudie) + BesoinsChauffagePiscine(MoisEtudie))
            Scapteur_Piscine = SCapt - Scapteur

            ' The sum below reads ESU(MoisEtudie) as the called routine leaves it; a zero share
            ' skips the call and writes 0 instead.
            If Scapteur > 0 Then CalculSolo_000_Mois(Scapteur, MoisEtudie) Else ESU(MoisEtudie) = 0
            If Scapteur_Piscine > 0 Then CalculPiscine(Scapteur_Piscine, MoisEtudie) Else ESU_Piscine(MoisEtudie) = 0

            ESU(MoisEtudie) = ESU(MoisEtudie) + ESU_Piscine(MoisEtudie)

            ' FSAV here divides by BesoinsChauffagePiscine where CalculSolo_110 and CalculSolo_113
            ' use BesoinsRenPiscine.
            FSAV(MoisEtudie) = ESU(MoisEtudie) / (BesoinsECS(MoisEtudie) + BesoinsChauffagePiscine(MoisEtudie) + BesoinsBouclage(MoisEtudie))
        Next

    End Sub

    ''' <summary>
    ''' Pool heating delivered by area Scapteur in one month, stored in ESU_Piscine. Coefficients
    ''' are chosen by VariantePiscine and, for variant 3, Piscine_Echangeur; a cubic polynomial in a
    ''' gain ratio and a loss ratio gives a covered fraction, which is clamped to 0..1 and
    ''' multiplied by the month's pool need. Other VariantePiscine values leave every coefficient
    ''' and Poly_Hydraulique at 0, so the result is 0.
    ''' </summary>
    Private Sub CalculPiscine(ByVal Scapteur As Single, ByVal MoisEtudie As Integer)

        Dim Nscoef As Single
        Dim Mscoef As Single
        Dim Lscoef As Single
        Dim Kscoef As Single
        Dim Jscoef As Single
        Dim Iscoef As Single
        Dim Escoef As Single
        Dim Dscoef As Single
        Dim Cscoef As Single
        Dim Bscoef As Single
        Dim Cste As Single
        Dim MCste As Single
        Dim Kp_Piscineh As Single
        Dim TPiscineEquiv As Single
        Dim Poly_Hydraulique As Single
        Dim eta_c As Single

        If VariantePiscine = 2 Then
            Nscoef = 1.023
            Mscoef = -0.083
            Lscoef = -0.325
            Kscoef = 3.1 / 1000
            Jscoef = 3.7 / 100
            Iscoef = -0.045 / 1000
            Escoef = 3.62
            Dscoef = 2.87
            Cscoef = -0.44
            Bscoef = -1.88

            ' Exchanger penalty: Piscine_PuissEchSpe must be non-zero.
            Kp_Piscineh = 1 - (Bcapt(MoisEtudie) * Kcapt(MoisEtudie) / Piscine_PuissEchSpe)
            ' Hydraulic factor just below 1. Example: Bcapt 0.8, Kcapt 4 gives 1 − 0.026 × 4^0.474
            ' ≈ 1 − 0.026 × 1.93 ≈ 0.95.
            Poly_Hydraulique = 1 - ((5 / 100) - (3 / 100 * Bcapt(MoisEtudie))) * (Kcapt(MoisEtudie)) ^ (0.45 + (3 / 100 * Bcapt(MoisEtudie)))

        End If

        If VariantePiscine = 3 Then
            ' Piscine_Echangeur 0 uses its own coefficients with Kp_Piscineh 1, so no exchanger
            ' penalty; any other value takes the plate set and the same penalty formula as variant
            ' 2.
            If Piscine_Echangeur = 0 Then
                Nscoef = 0.983
                Mscoef = -0.104
                Lscoef = -0.2157
                Kscoef = 3.3 / 1000
                Jscoef = 1.77 / 100
                Iscoef = -0.038 / 1000
                Escoef = 5.65
                Dscoef = 2.51
                Cscoef = -0.37
                Bscoef = -1.39
                Kp_Piscineh = 1
                Poly_Hydraulique = 1 - ((9 / 100) - (4 / 100 * Bcapt(MoisEtudie))) * (Kcapt(MoisEtudie)) ^ (0.46 + (9 / 100 * Bcapt(MoisEtudie)))
            Else
                ' Plaque
                Nscoef = 1.026
                Mscoef = -0.085
                Lscoef = -0.281
                Kscoef = 3.1 / 1000
                Jscoef = 2.94 / 100
                Iscoef = -0.046 / 1000
                Escoef = -4.64
                Dscoef = 3.39
                Cscoef = -0.4
                Bscoef = -2.31
                Kp_Piscineh = 1 - (Bcapt(MoisEtudie) * Kcapt(MoisEtudie) / Piscine_PuissEchSpe)
                Poly_Hydraulique = 1 - (0.08 - (0.05 * Bcapt(MoisEtudie))) * (Kcapt(MoisEtudie)) ^ (0.45 + (0.05 * Bcapt(MoisEtudie)))
            End If

        End If


        eta_c = K(MoisEtudie)

        ' Linear equivalent pool temperature from TPiscine, TEF and Text_; the loss ratio below
        ' uses its difference from Text_.
        TPiscineEquiv = Escoef + Dscoef * TPiscine(MoisEtudie) + Cscoef * TEF(MoisEtudie) + Bscoef * Text_(MoisEtudie)

        ' A zero or negative pool need skips both ratios, which divide by it.
        If BesoinsChauffagePiscine(MoisEtudie) > 0 Then
            ' MCste is the loss ratio: area × K × penalty × temperature difference × hours in the
            ' month (days × 24), over the need times 1000. Cste is the gain ratio: area ×
            ' incidence factor × Bcapt × penalty × irradiation, over the need.
            MCste = (Scapteur * eta_c * Kp_Piscineh * (TPiscineEquiv - Text_(MoisEtudie)) * Tab_LongMois(MoisEtudie) * 24 / (BesoinsChauffagePiscine(MoisEtudie) * 1000))
            Cste = Scapteur * CorrIncidence(MoisEtudie) * Bcapt(MoisEtudie) * Kp_Piscineh * GCapt(MoisEtudie) / BesoinsChauffagePiscine(MoisEtudie)
            ' Example for variant 2 with Poly_Hydraulique 0.95, Cste 1 and MCste 10: 1.023 − 0.83
            ' − 0.325 + 0.31 + 0.037 − 0.045 = 0.17, times 0.95 ≈ 0.16.
            ESU_Piscine(MoisEtudie) = Poly_Hydraulique * (Nscoef * Cste + Mscoef * MCste + Lscoef * Cste ^ 2 + Kscoef * MCste ^ 2 + Jscoef * Cste ^ 3 + Iscoef * MCste ^ 3)
        Else
            ESU_Piscine(MoisEtudie) = 0
        End If
        ' Clamped as a fraction before being turned into energy.
        If ESU_Piscine(MoisEtudie) < 0 Then ESU_Piscine(MoisEtudie) = 0
        If ESU_Piscine(MoisEtudie) > 1 Then ESU_Piscine(MoisEtudie) = 1

        ' Fraction times need; for example 0.16 of a need of 2000 gives 320.
        ESU_Piscine(MoisEtudie) = ESU_Piscine(MoisEtudie) * BesoinsChauffagePiscine(MoisEtudie)

    End Sub

    ''' <summary>
    ''' Same area split as CalculSolo_200, with CalculSolo_002_Mois for hot water.
    ''' </summary>
    Private Sub CalculSolo_202()
        Dim MoisEtudie As Integer


        For MoisEtudie = 1 To 12
            Dim Scapteur As Single
            Dim Scapteur_Piscine As Single

            Scapteur = SCapt * BesoinsECS(MoisEtudie) / (BesoinsECS(MoisEtudie) + BesoinsChauffagePiscine(MoisEtudie))
            Scapteur_Piscine = SCapt - Scapteur

            If Scapteur > 0 Then CalculSolo_002_Mois(Scapteur, MoisEtudie) Else ESU(MoisEtudie) = 0
            If Scapteur_Piscine > 0 Then CalculPiscine(Scapteur_Piscine, MoisEtudie) Else ESU_Piscine(MoisEtudie) = 0

            ESU(MoisEtudie) = ESU(MoisEtudie) + ESU_Piscine(MoisEtudie)

            FSAV(MoisEtudie) = ESU(MoisEtudie) / (BesoinsECS(MoisEtudie) + BesoinsChauffagePiscine(MoisEtudie) + BesoinsBouclage(MoisEtudie))
        Next

    End Sub

    ''' <summary>
    ''' Same area split as CalculSolo_200, with CalculSolo_003_Mois for hot water.
    ''' </summary>
    Private Sub CalculSolo_203()
        Dim MoisEtudie As Integer


        For MoisEtudie = 1 To 12
            Dim Scapteur As Single
            Dim Scapteur_Piscine As Single

            Scapteur = SCapt * BesoinsECS(MoisEtudie) / (BesoinsECS(MoisEtudie) + BesoinsChauffagePiscine(MoisEtudie))
            Scapteur_Piscine = SCapt - Scapteur

            If Scapteur > 0 Then CalculSolo_003_Mois(Scapteur, MoisEtudie) Else ESU(MoisEtudie) = 0
            If Scapteur_Piscine > 0 Then CalculPiscine(Scapteur_Piscine, MoisEtudie) Else ESU_Piscine(MoisEtudie) = 0

            ESU(MoisEtudie) = ESU(MoisEtudie) + ESU_Piscine(MoisEtudie)

            FSAV(MoisEtudie) = ESU(MoisEtudie) / (BesoinsECS(MoisEtudie) + BesoinsChauffagePiscine(MoisEtudie) + BesoinsBouclage(MoisEtudie))
        Next

    End Sub

    ''' <summary>
    ''' Same area split as CalculSolo_200, with CalculSolo_010_Mois for hot water.
    ''' </summary>
    Private Sub CalculSolo_210()
        Dim MoisEtudie As Integer


        For MoisEtudie = 1 To 12
            Dim Scapteur As Single
            Dim Scapteur_Piscine As Single

            Scapteur = SCapt * BesoinsECS(MoisEtudie) / (BesoinsECS(MoisEtudie) + BesoinsChauffagePiscine(MoisEtudie))
            Scapteur_Piscine = SCapt - Scapteur

            If Scapteur > 0 Then CalculSolo_010_Mois(Scapteur, MoisEtudie) Else ESU(MoisEtudie) = 0
            If Scapteur_Piscine > 0 Then CalculPiscine(Scapteur_Piscine, MoisEtudie) Else ESU_Piscine(MoisEtudie) = 0

            ESU(MoisEtudie) = ESU(MoisEtudie) + ESU_Piscine(MoisEtudie)

            FSAV(MoisEtudie) = ESU(MoisEtudie) / (BesoinsECS(MoisEtudie) + BesoinsChauffagePiscine(MoisEtudie) + BesoinsBouclage(MoisEtudie))
        Next

    End Sub

    ''' <summary>
    ''' Same steps and the same hot-water routine, CalculSolo_010_Mois, as CalculSolo_210.
    ''' </summary>
    Private Sub CalculSolo_212()
        Dim MoisEtudie As Integer


        For MoisEtudie = 1 To 12
            Dim Scapteur As Single
            Dim Scapteur_Piscine As Single

            Scapteur = SCapt * BesoinsECS(MoisEtudie) / (BesoinsECS(MoisEtudie) + BesoinsChauffagePiscine(MoisEtudie))
            Scapteur_Piscine = SCapt - Scapteur
            If Scapteur > 0 Then CalculSolo_010_Mois(Scapteur, MoisEtudie) Else ESU(MoisEtudie) = 0
            If Scapteur_Piscine > 0 Then CalculPiscine(Scapteur_Piscine, MoisEtudie) Else ESU_Piscine(MoisEtudie) = 0

            ESU(MoisEtudie) = ESU(MoisEtudie) + ESU_Piscine(MoisEtudie)

            FSAV(MoisEtudie) = ESU(MoisEtudie) / (BesoinsECS(MoisEtudie) + BesoinsChauffagePiscine(MoisEtudie) + BesoinsBouclage(MoisEtudie))
        Next

    End Sub

    ''' <summary>
    ''' Same area split as CalculSolo_200, with CalculSolo_013_Mois for hot water.
    ''' </summary>
    Private Sub CalculSolo_213()
        Dim MoisEtudie As Integer


        For MoisEtudie = 1 To 12
            Dim Scapteur As Single
            Dim Scapteur_Piscine As Single

            Scapteur = SCapt * BesoinsECS(MoisEtudie) / (BesoinsECS(MoisEtudie) + BesoinsChauffagePiscine(MoisEtudie))
            Scapteur_Piscine = SCapt - Scapteur

            If Scapteur > 0 Then CalculSolo_013_Mois(Scapteur, MoisEtudie) Else ESU(MoisEtudie) = 0
            If Scapteur_Piscine > 0 Then CalculPiscine(Scapteur_Piscine, MoisEtudie) Else ESU_Piscine(MoisEtudie) = 0

            ESU(MoisEtudie) = ESU(MoisEtudie) + ESU_Piscine(MoisEtudie)

            FSAV(MoisEtudie) = ESU(MoisEtudie) / (BesoinsECS(MoisEtudie) + BesoinsChauffagePiscine(MoisEtudie) + BesoinsBouclage(MoisEtudie))
        Next

    End Sub

    ''' <summary>
    ''' Pool only: the whole area goes to CalculPiscine and ESU copies its result.
    ''' </summary>
    Private Sub CalculSolo_300()
        Dim MoisEtudie As Integer


        For MoisEtudie = 1 To 12

            CalculPiscine(SCapt, MoisEtudie)
            ESU(MoisEtudie) = ESU_Piscine(MoisEtudie)

            ' FSAV is set to 0 when there is no pool need, so the division is skipped.
            If BesoinsChauffagePiscine(MoisEtudie) > 0 Then FSAV(MoisEtudie) = ESU(MoisEtudie) / BesoinsChauffagePiscine(MoisEtudie) Else FSAV(MoisEtudie) = 0
        Next

    End Sub


    ''' <summary>
    ''' Writes rows 0 to 11 of DataGridAffichage with month values and row 12 with totals, so the
    ''' grid needs at least 13 rows, then rewrites TextBoxData with input file names, store and
    ''' collector settings, productivity and the three productible totals.
    ''' </summary>
    Private Sub Affichage()
        Dim MoisEtudie As Integer
        Dim Txt As Single = 0
        Dim GHorizontal As Single = 0
        Dim GCapteur As Single = 0
        Dim TextMoy As Single = 0
        Dim Gincident As Single = 0
        Dim BECS As Single = 0
        Dim BChauffagePisc As Single = 0
        Dim BRenPisc As Single = 0
        Dim BBoucl As Single = 0
        Dim ESU_Total As Single = 0
        Dim LProduction_T1 As Single = 0
        Dim LProduction_T2 As Single = 0
        Dim LProduction_T3 As Single = 0

        For MoisEtudie = 1 To 12
            DataGridAffichage.Rows(MoisEtudie - 1).Cells(0).Value = MoisEtudie
            ' Int rounds toward negative infinity, so Int(x × 10) / 10 cuts to one decimal
            ' downward: 12.37 shows 12.3 and −2.35 shows −2.4.
            DataGridAffichage.Rows(MoisEtudie - 1).Cells(1).Value = CStr(Int(Text_(MoisEtudie) * 10) / 10)
            DataGridAffichage.Rows(MoisEtudie - 1).Cells(2).Value = CStr(Int(GHori(MoisEtudie)))
            DataGridAffichage.Rows(MoisEtudie - 1).Cells(3).Value = CStr(Int(GCapt(MoisEtudie)))
            DataGridAffichage.Rows(MoisEtudie - 1).Cells(4).Value = CStr(Int(TEF(MoisEtudie) * 10) / 10)
            DataGridAffichage.Rows(MoisEtudie - 1).Cells(5).Value = CStr(Int(CorrIncidence(MoisEtudie) * 100) / 100)
            DataGridAffichage.Rows(MoisEtudie - 1).Cells(6).Value = CStr(Int(Bc(MoisEtudie) * 100) / 100)
            DataGridAffichage.Rows(MoisEtudie - 1).Cells(7).Value = CStr(Int(Kc(MoisEtudie) * 100) / 100)
            DataGridAffichage.Rows(MoisEtudie - 1).Cells(8).Value = CStr(Int(Etap(MoisEtudie) * 1000) / 1000)
            DataGridAffichage.Rows(MoisEtudie - 1).Cells(9).Value = CStr(Int(BesoinsECS(MoisEtudie)))
            DataGridAffichage.Rows(MoisEtudie - 1).Cells(10).Value = CStr(Int(BesoinsChauffagePiscine(MoisEtudie)))
            DataGridAffichage.Rows(MoisEtudie - 1).Cells(11).Value = CStr(Int(BesoinsRenPiscine(MoisEtudie)))
            DataGridAffichage.Rows(MoisEtudie - 1).Cells(12).Value = CStr(Int(BesoinsBouclage(MoisEtudie)))
            DataGridAffichage.Rows(MoisEtudie - 1).Cells(13).Value = CStr(Int(ESU(MoisEtudie)))
            DataGridAffichage.Rows(MoisEtudie - 1).Cells(14).Value = CStr(Int((FSAV(MoisEtudie)) * 100) / 100)
            DataGridAffichage.Rows(MoisEtudie - 1).Cells(15).Value = CStr(Int((F2(MoisEtudie)) * 100) / 100)
            ' Productible values are per square metre; the grid multiplies them by SCapt while the
            ' text box shows the per-m² sums.
            DataGridAffichage.Rows(MoisEtudie - 1).Cells(16).Value = CStr(Int(Productible_T1(MoisEtudie) * SCapt))
            DataGridAffichage.Rows(MoisEtudie - 1).Cells(17).Value = CStr(Int(Productible_T2(MoisEtudie) * SCapt))
            DataGridAffichage.Rows(MoisEtudie - 1).Cells(18).Value = CStr(Int(Productible_T3(MoisEtudie) * SCapt))

            ' Temperatures are summed weighted by days in the month and divided by 365 below to
            ' give a yearly mean.
            Txt = Txt + (Text_(MoisEtudie) * Tab_LongMois(MoisEtudie))
            GHorizontal = GHorizontal + GHori(MoisEtudie)
            GCapteur = GCapteur + GCapt(MoisEtudie)
            TextMoy = TextMoy + TEF(MoisEtudie) * Tab_LongMois(MoisEtudie)
            ' Incidence-weighted irradiation, divided by GCapteur in the total row to give an
            ' irradiation-weighted mean incidence factor.
            Gincident = Gincident + (GCapt(MoisEtudie) * CorrIncidence(MoisEtudie))
            BECS = BECS + BesoinsECS(MoisEtudie)
            BChauffagePisc = BChauffagePisc + BesoinsChauffagePiscine(MoisEtudie)
            BRenPisc = BRenPisc + BesoinsRenPiscine(MoisEtudie)
            BBoucl = BBoucl + BesoinsBouclage(MoisEtudie)
            ESU_Total = ESU_Total + ESU(MoisEtudie)

            LProduction_T1 = LProduction_T1 + Productible_T1(MoisEtudie)
            LProduction_T2 = LProduction_T2 + Productible_T2(MoisEtudie)
            LProduction_T3 = LProduction_T3 + Productible_T3(MoisEtudie)
        Next

        ' Columns 6, 7, 8 and 15 are not written for the total row.
        DataGridAffichage.Rows(12).Cells(0).Value = "TOTAL"
        DataGridAffichage.Rows(12).Cells(1).Value = CStr(Int(Txt / 365 * 10) / 10)
        DataGridAffichage.Rows(12).Cells(2).Value = CStr(Int(GHorizontal))
        DataGridAffichage.Rows(12).Cells(3).Value = CStr(Int(GCapteur))
        DataGridAffichage.Rows(12).Cells(4).Value = CStr(Int(TextMoy / 365 * 10) / 10)
        DataGridAffichage.Rows(12).Cells(5).Value = CStr(Int((Gincident) / (GCapteur) * 100) / 100)
        DataGridAffichage.Rows(12).Cells(9).Value = CStr(Int(BECS))
        DataGridAffichage.Rows(12).Cells(10).Value = CStr(Int(BChauffagePisc))
        DataGridAffichage.Rows(12).Cells(11).Value = CStr(Int(BRenPisc))
        DataGridAffichage.Rows(12).Cells(12).Value = CStr(Int(BBoucl))
        DataGridAffichage.Rows(12).Cells(13).Value = CStr(Int(ESU_Total))
        ' Yearly fraction over all four needs, so it can differ from the monthly FSAV of routines
        ' whose denominator leaves one of them out.
        DataGridAffichage.Rows(12).Cells(14).Value = CStr(Int((ESU_Total / (BECS + BChauffagePisc + BRenPisc + BBoucl)) * 100) / 100)
        DataGridAffichage.Rows(12).Cells(16).Value = CStr(Int(LProduction_T1 * SCapt))
        DataGridAffichage.Rows(12).Cells(17).Value = CStr(Int(LProduction_T2 * SCapt))
        DataGridAffichage.Rows(12).Cells(18).Value = CStr(Int(LProduction_T3 * SCapt))

        ' Cleared first so each call replaces the text rather than appending to it.
        TextBoxData.Clear()
        TextBoxData.AppendText("Fichier Installation =" & FileNameInstallation & vbCrLf)
        TextBoxData.AppendText("Fichier Meteo =" & FileNameMeteo & vbCrLf)
        TextBoxData.AppendText("Fichier Besoins =" & FileNameBesoins & vbCrLf)
        ' The manual-entry branch appends no line break; the vbCrLf appended next ends that line.
        If Def_Capteur = 0 Then TextBoxData.AppendText("Fichier Capteur =" & FileNameCapteur & vbCrLf) Else TextBoxData.AppendText("Fichier Capteur = Saisie Manuelle")

        TextBoxData.AppendText(vbCrLf)
        TextBoxData.AppendText("Stock_Volume =" & Stock_Volume & " litres" & vbCrLf)
        TextBoxData.AppendText("Stock_DS =" & Int(Stock_DS * 100) / 100 & " W/K" & vbCrLf)
        TextBoxData.AppendText("Stock_DS_ET =" & Int(Stock_DS_ET * 100) / 100 & " W/K" & vbCrLf)
        TextBoxData.AppendText("Scapt =" & Int(SCapt * 10) / 10 & " m²" & vbCrLf)
        TextBoxData.AppendText("Ktprim =" & Int(KtPrim * 100) / 100 & " W/K" & vbCrLf)
        TextBoxData.AppendText("KEch_ET =" & Int(KEch_ET) & " W/K" & vbCrLf)

        TextBoxData.AppendText(vbCrLf)
        TextBoxData.AppendText("VarianteCalcul =" & VarianteCalcul & vbCrLf)
        ' Productivity is the yearly ESU per square metre of collector.
        TextBoxData.AppendText("Productivite = " & Int(ESU_Total / (SCapt)) & " kWh/m².an" & vbCrLf)

        TextBoxData.AppendText(vbCrLf)
        TextBoxData.AppendText("Productible à " & T1_Productible & "°C = " & Int(LProduction_T1) & " kWh/m².an" & vbCrLf)
        TextBoxData.AppendText("Productible à " & T2_Productible & "°C = " & Int(LProduction_T2) & " kWh/m².an" & vbCrLf)
        TextBoxData.AppendText("Productible à " & T3_Productible & "°C = " & Int(LProduction_T3) & " kWh/m².an" & vbCrLf)

    End Sub

End Class
