Option Explicit On
Partial Public Class Solo2025Noyau
	Inherits System.Windows.Forms.Form

#Region "Variables relatives à l'étude (définies à l'initialisation de l'étude)"

#End Region


#Region "Variables relatives aux capteur"

#End Region

#Region "Variables relatives au stockage journalier (DS) et volumetrique (DV)"

#End Region

#Region "Variables déterminées dans SOLO HORAIRE"

#End Region

	''' <summary>
	''' Solar fraction for one month with a weighted draw-off temperature. A first pass at TECS
	''' gives F2, which sets TSoutirage. The second pass repeats the calculation with Tc and the
	''' need taken at TSoutirage. Ta and Tenvext are kept from the first pass because they do not
	''' depend on the draw-off temperature.
	''' </summary>
	Private Sub CalculSolo_002_Mois(ByVal Scapteur As Single, ByVal MoisEtudie As Integer)
		Dim Tvoulue As Single = 29 'ATTENTION Temp°C de mélange EFS cree par les ferrures/mitigeurs est supposee etre de 29°C (voir norme 2072)
		Dim A As Single = 0.21
		Dim B As Single = 0.64
		Dim C As Single = 0.94
		Dim D As Single = -1.38
		Dim E As Single = 1.73

		Dim Tc As Single, Ta As Single, Tenvext As Single, terme_a As Single, terme_b As Single, terme_c As Single
		Dim beta As Single, X1ECS As Single
		Dim TSoutirage As Single		'Temp° de soutirage ponderante d'eau chaude
		Dim BesoinPondere As Single		'Besoins correspondant a la temp° de soutirage ponderante

		Tc = TECS(MoisEtudie) - TEF(MoisEtudie)		'Tc = Difference de temperature du circuit pendant que la pompe tourne (à Chaud)
		Ta = TextDiurne(MoisEtudie) - TEF(MoisEtudie)	'Ta = Difference de temperature du circuit pendant que la pompe est arretée (à Froid)

		If Stock_Situation = 0 Then
			Tenvext = Stock_Tenv - TEF(MoisEtudie)
		Else
			Tenvext = Text_(MoisEtudie) - TEF(MoisEtudie)
		End If

		' Tc must be nonzero because it divides terme_a, terme_b and Tenvext. GCapt,
		' CorrIncidence, Scapteur, Etap and K must also be nonzero.
		terme_a = (BesoinsECS(MoisEtudie) * Emaxi(MoisEtudie)) / (GCapt(MoisEtudie) * CorrIncidence(MoisEtudie) * Scapteur * Etap(MoisEtudie) * K(MoisEtudie) * Tc)
		terme_b = (Ta + (Emaxi(MoisEtudie) / (K(MoisEtudie) / Bcapt(MoisEtudie)))) / Tc
		' With Stock_DS = 0, terme_c is 0 and F2 reduces to terme_b / (1 + terme_a). Otherwise F2
		' is a mean of that term and Tenvext / Tc, weighted 1 to terme_c. A larger volume lowers
		' terme_c.
		terme_c = 16.536 * Stock_DS / VECS(MoisEtudie)
		F2(MoisEtudie) = (1.0! / (1.0! + terme_c)) * (terme_b / (1.0! + terme_a) + terme_c * Tenvext / Tc)

		' beta grows with VECS / Stock_Volume. A zero Stock_Volume or terme_b makes beta infinite,
		' X1ECS infinite and FECS 0.
		beta = (VECS(MoisEtudie) / (terme_b * Stock_Volume)) * (1 + (terme_b * Tc / 80))
		' Only F2 squared enters, and beta squared is never negative. For any nonzero F2, X1ECS is
		' above 1, so FECS stays within 0..1 for finite inputs. With F2 = 0 the Exp term minus 1
		' is 0, the division gives infinity, and FECS comes out 0.
		X1ECS = 1.0! + (2.0! / (Math.Exp(2 * (F2(MoisEtudie) ^ 2)) - 1)) + (0.2 * (beta ^ 2))
		FECS(MoisEtudie) = Math.Sqrt(1.0! / X1ECS)
		' A NaN from a zero Tc, volume or Stock_Volume fails both comparisons and stays in FECS.
		If FECS(MoisEtudie) < 0.0 Then FECS(MoisEtudie) = 0.0!
		If FECS(MoisEtudie) > 1.0 Then FECS(MoisEtudie) = 1.0!

		'Temp° de soutirage ponderante d'eau chaude (29°C - Norme NF 2072) multipliee par le contribution de chauffage
		TSoutirage = Tvoulue * (1.0! + ((BesoinsBouclage(MoisEtudie) / (BesoinsECS(MoisEtudie) + BesoinsBouclage(MoisEtudie))) ^ A)) * (1 + (B / (C + Math.Exp(D * F2(MoisEtudie) + E))))
		' The Max keeps TSoutirage at or above TECS, so the second-pass Tc is never smaller than
		' the first.
		TSoutirage = Math.Max(TSoutirage, TECS(MoisEtudie))
		' Example: CpECS 4180, VECS 200, TSoutirage - TEF 40 and Tab_LongMois 30 give 4180 × 200 ×
		' 40 × 30 / 1000 = 1 003 200.
		BesoinPondere = CpECS * VECS(MoisEtudie) * (TSoutirage - TEF(MoisEtudie)) * Tab_LongMois(MoisEtudie) / 1000.0

		'!-----------------------------------------------------------------------

		Tc = TSoutirage - TEF(MoisEtudie)		'Tc = Difference de temperature du circuit pendant que la pompe tourne (à Chaud)

		' From here BesoinPondere replaces BesoinsECS. F2 is overwritten, so after this method F2
		' holds the second-pass value.
		terme_a = (BesoinPondere * Emaxi(MoisEtudie)) / (GCapt(MoisEtudie) * CorrIncidence(MoisEtudie) * Scapteur * Etap(MoisEtudie) * K(MoisEtudie) * Tc)
		terme_b = (Ta + (Emaxi(MoisEtudie) / (K(MoisEtudie) / Bcapt(MoisEtudie)))) / Tc
		terme_c = 16.536 * Stock_DS / VECS(MoisEtudie)
		F2(MoisEtudie) = (1.0! / (1.0! + terme_c)) * (terme_b / (1.0! + terme_a) + terme_c * Tenvext / Tc)
		beta = (VECS(MoisEtudie) / (terme_b * Stock_Volume)) * (1.0! + (terme_b * Tc / 80))
		X1ECS = 1.0! + (2.0 / (Math.Exp(2 * (F2(MoisEtudie) ^ 2)) - 1)) + (0.2 * (beta ^ 2))

		FECS(MoisEtudie) = Math.Sqrt(1.0! / X1ECS)
		If FECS(MoisEtudie) < 0.0 Then FECS(MoisEtudie) = 0.0!
		If FECS(MoisEtudie) > 1.0 Then FECS(MoisEtudie) = 1.0!

		ESU(MoisEtudie) = FECS(MoisEtudie) * BesoinPondere

		' FSAV divides by the unweighted needs and is not clamped. It exceeds FECS whenever
		' BesoinPondere exceeds BesoinsECS + BesoinsBouclage, and it can pass 1.
		FSAV(MoisEtudie) = ESU(MoisEtudie) / (BesoinsECS(MoisEtudie) + BesoinsBouclage(MoisEtudie))
	End Sub
	''' <summary>
	''' Runs months 1 to 12, so every monthly array must reach index 12; index 0 is not read.
	''' </summary>
	Private Sub CalculSolo_003()

		Dim MoisEtudie As Integer

		For MoisEtudie = 1 To 12
			CalculSolo_003_Mois(SCapt, MoisEtudie)
		Next MoisEtudie
	End Sub
	''' <summary>
	''' Loop layout. FECS1 takes the total need with the volume scaled up to Vmoy at TECS. FECS2
	''' keeps VECS and uses the mean temperature Tmoy. FECS3, built from the collector coefficients
	''' and the loop share of the need, weighs the two.
	''' </summary>
	Private Sub CalculSolo_003_Mois(ByVal Scapteur As Single, ByVal MoisEtudie As Integer)

		Dim HA As Single = -2.24
		Dim HB As Single = -0.09
		Dim HC As Single = -0.82
		Dim HD As Single = 3.13
		Dim HE As Single = 2
		Dim HF As Single = 0.09
		Dim HG As Single = 1.41
		Dim HH As Single = 0.09
		Dim HI As Single = 1.07
		Dim Tc As Single, Ta As Single, Tenvext As Single, terme_a As Single, terme_b As Single, terme_c As Single
		Dim FECS1 As Single	'La Fraction Solaire ECS = 1 - (Eau Aux/ BesoinEauChaude)
		Dim beta As Single, X1ECS As Single
		Dim FECS2 As Single
		Dim X2ECS As Single
		Dim FECS3 As Single
		Dim X3ECS As Single
		Dim BesoinsMES As Single
		Dim VMoy As Single
		Dim TMoy As Single

		BesoinsMES = BesoinsECS(MoisEtudie) + BesoinsBouclage(MoisEtudie)
		' Vmoy scales VECS by total need over DHW need, so a loop need equal to the DHW need
		' doubles the volume. BesoinsECS must be nonzero.
		Vmoy = (VECS(MoisEtudie) / BesoinsECS(MoisEtudie)) * BesoinsMES
		' Tmoy is the temperature at which VECS would carry the whole need, the inverse of the
		' need formula in CalculSolo_002_Mois. Example: BesoinsMES 1 254 000, CpECS 4180, VECS 200
		' and 30 days give 1 254 000 × 1000 / 25 080 000 = 50, so Tmoy = TEF + 50.
		Tmoy = TEF(MoisEtudie) + (BesoinsMES / (CpECS * VECS(MoisEtudie) * Tab_LongMois(MoisEtudie))) * 1000

		Tc = TECS(MoisEtudie) - TEF(MoisEtudie)		'Tc = Difference de temperature du circuit pendant que la pompe tourne (à Chaud)
		Ta = TextDiurne(MoisEtudie) - TEF(MoisEtudie)	'Ta = Difference de temperature du circuit pendant que la pompe est arretée (à Froid)

		If Stock_Situation = 0 Then
			Tenvext = Stock_Tenv - TEF(MoisEtudie)
		Else
			Tenvext = Text_(MoisEtudie) - TEF(MoisEtudie)
		End If

		terme_a = (BesoinsMES * Emaxi(MoisEtudie)) / (GCapt(MoisEtudie) * CorrIncidence(MoisEtudie) * Scapteur * Etap(MoisEtudie) * K(MoisEtudie) * Tc)
		terme_b = (Ta + (Emaxi(MoisEtudie) / (K(MoisEtudie) / Bcapt(MoisEtudie)))) / Tc
		terme_c = 16.536 * Stock_DS / Vmoy
		F2(MoisEtudie) = (1.0! / (1.0! + terme_c)) * (terme_b / (1.0! + terme_a) + terme_c * Tenvext / Tc)
		beta = (Vmoy / (terme_b * Stock_Volume)) * (1 + (terme_b * Tc / 80))
		X1ECS = 1 + (2 / (Math.Exp(2 * (F2(MoisEtudie) ^ 2)) - 1)) + (0.2 * (beta ^ 2))

		FECS1 = Math.Sqrt(1 / X1ECS)
		If FECS1 < 0.0 Then FECS1 = 0.0!
		If FECS1 > 1.0 Then FECS1 = 1.0!

		'Calcul de la Fraction Solaire avec le VECS et Tmoy du Mois "M" pour Toutes les Besoins (ECS + Bouclage) (référence du stockage solo 11)
		Tc = Tmoy - TEF(MoisEtudie)		'Tc = Difference de temperature du circuit pendant que la pompe tourne (à Chaud)
		Ta = TextDiurne(MoisEtudie) - TEF(MoisEtudie)	'Ta = Difference de temperature du circuit pendant que la pompe est arretée (à Froid)

		terme_a = (BesoinsMES * Emaxi(MoisEtudie)) / (GCapt(MoisEtudie) * CorrIncidence(MoisEtudie) * Scapteur * Etap(MoisEtudie) * K(MoisEtudie) * Tc)
		terme_b = (Ta + (Emaxi(MoisEtudie) / (K(MoisEtudie) / Bcapt(MoisEtudie)))) / Tc
		terme_c = 16.536 * Stock_DS / VECS(MoisEtudie)
		F2(MoisEtudie) = (1.0! / (1.0! + terme_c)) * (terme_b / (1.0! + terme_a) + terme_c * Tenvext / Tc)
		beta = (VECS(MoisEtudie) / (terme_b * Stock_Volume)) * (1 + (terme_b * Tc / 80))
		X1ECS = 1.0! + (2.0 / (Math.Exp(2 * (F2(MoisEtudie) ^ 2)) - 1)) + (0.2 * (beta ^ 2))

		FECS2 = Math.Sqrt(1 / X1ECS)
		If FECS2 < 0.0 Then FECS2 = 0.0
		If FECS2 > 1.0 Then FECS2 = 1.0

		' Kcapt must be positive: zero makes some of these quotients infinite, and a negative
		' value makes the fractional powers NaN.
		X2ECS = HA + HB * Bcapt(MoisEtudie) / (Kcapt(MoisEtudie) ^ HC)
		X3ECS = HD + HE * Bcapt(MoisEtudie) / (Kcapt(MoisEtudie) ^ HF)
		Dim FECS3_1 As Single = HG + HH * Bcapt(MoisEtudie) / (Kcapt(MoisEtudie) ^ HI)

		' The loop share BesoinsBouclage / BesoinsMES lies in 0..1 for nonnegative needs. With no
		' loop need the power is 0, and FECS3 is X2ECS clamped.
		FECS3 = X2ECS + (X3ECS * ((BesoinsBouclage(MoisEtudie) / BesoinsMES) ^ FECS3_1))
		If FECS3 < 0.0 Then FECS3 = 0.0
		If FECS3 > 1.0 Then FECS3 = 1.0

		' Example: FECS3 0.25, FECS1 0.6 and FECS2 0.4 give 0.15 + 0.3 = 0.45. Both inputs and the
		' weight are clamped to 0..1, so the result already lies in 0..1 unless a NaN came
		' through.
		FECS(MoisEtudie) = (FECS3 * FECS1) + ((1.0! - FECS3) * FECS2) 'si FECS3=0 alors FECS2 si FECS3=1 alors FECS1
		If FECS(MoisEtudie) < 0.0 Then FECS(MoisEtudie) = 0.0!
		If FECS(MoisEtudie) > 1.0 Then FECS(MoisEtudie) = 1.0!

		ESU(MoisEtudie) = FECS(MoisEtudie) * BesoinsMES

		' FSAV equals FECS here because ESU was taken on the same total need.
		FSAV(MoisEtudie) = ESU(MoisEtudie) / (BesoinsECS(MoisEtudie) + BesoinsBouclage(MoisEtudie))
	End Sub
	Private Sub CalculSolo_010()
		Dim MoisEtudie As Integer

		For MoisEtudie = 1 To 12
			CalculSolo_010_Mois(SCapt, MoisEtudie)
		Next MoisEtudie
	End Sub
	''' <summary>
	''' Tube exchanger layout. A first pass without the exchanger gives FECS, which fixes the
	''' warm-up of the cold water in the exchanger. The second pass raises the cold reference in Ta
	''' and Tenvext by that warm-up and uses Stock_DS_ET, so the two passes cannot be swapped.
	''' </summary>
	Private Sub CalculSolo_010_Mois(ByVal Scapteur As Single, ByVal MoisEtudie As Integer)
		Dim Tc As Single, Ta As Single, Tenvext As Single, terme_a As Single, terme_b As Single, terme_c As Single
		Dim beta As Single, X1ECS As Single

		Tc = TECS(MoisEtudie) - TEF(MoisEtudie)		'Tc = Difference de temperature du circuit pendant que la pompe tourne (à Chaud)
		Ta = TextDiurne(MoisEtudie) - TEF(MoisEtudie)	'Ta = Difference de temperature du circuit pendant que la pompe est arretée (à Froid)

		If Stock_Situation = 0 Then
			Tenvext = Stock_Tenv - TEF(MoisEtudie)
		Else
			Tenvext = Text_(MoisEtudie) - TEF(MoisEtudie)
		End If

		'######################################################################################
		'             Solo sans echangeur tubulaire (squelette du logiciel)
		'######################################################################################
		'Calcul de la Fraction Solaire avec le VECS et Tecs du Mois "M"
		terme_a = (BesoinsECS(MoisEtudie) * Emaxi(MoisEtudie)) / (GCapt(MoisEtudie) * CorrIncidence(MoisEtudie) * Scapteur * Etap(MoisEtudie) * K(MoisEtudie) * Tc)
		terme_b = (Ta + (Emaxi(MoisEtudie) / (K(MoisEtudie) / Bcapt(MoisEtudie)))) / Tc
		terme_c = 16.536 * Stock_DS / VECS(MoisEtudie)
		F2(MoisEtudie) = (1.0! / (1.0! + terme_c)) * (terme_b / (1.0! + terme_a) + terme_c * Tenvext / Tc)
		beta = (VECS(MoisEtudie) / (terme_b * Stock_Volume)) * (1.0! + (terme_b * Tc / 80))
		X1ECS = 1.0! + (2.0! / (Math.Exp(2 * (F2(MoisEtudie) ^ 2)) - 1)) + (0.2 * (beta ^ 2))

		FECS(MoisEtudie) = Math.Sqrt(1.0! / X1ECS)
		If FECS(MoisEtudie) < 0.0 Then FECS(MoisEtudie) = 0.0!
		If FECS(MoisEtudie) > 1.0 Then FECS(MoisEtudie) = 1.0!

		ESU(MoisEtudie) = FECS(MoisEtudie) * BesoinsECS(MoisEtudie)

		'######################################################################################
		'             Solo avec echangeur tubulaire chauffe par ballon / Appoint (EC)
		'######################################################################################
		'echangeur ET supposé ayant une Vt/VD=entre 40mn et 1h (on suppose 1.75VD=Vt)
		Dim VET As Single = 1.75 * VECS(MoisEtudie)	'Volume de liquide utile de l'echangeur
		' Tmoy lies between TEF and TECS because FECS is within 0..1.
		Dim Tmoy As Single = TEF(MoisEtudie) + (FECS(MoisEtudie) * (TECS(MoisEtudie) - TEF(MoisEtudie)))
		Dim GammaET As Single = VET * CpECS
		Dim CapETA As Single = KEch_ET / GammaET	'valeur sans unité
		' NTUET is within 0..1 for a nonnegative KEch_ET, and tends to 1 as KEch_ET grows against
		' GammaET.
		Dim NTUET As Single = CapETA / (1.0! + CapETA)
		Dim MoyLogDeltaT As Single
		Dim ESU_ET As Single = GammaET * (Tmoy - TEF(MoisEtudie))
		' GammaET cancels out here, so MoyLogDeltaT = NTUET × FECS × (TECS - TEF). Example: TECS
		' 55, TEF 10, FECS 0.5 and CapETA 1 give NTUET 0.5 and 0.5 × 22.5 = 11.25 °C of warm-up.
		MoyLogDeltaT = NTUET * (ESU_ET / GammaET)

		'####################################################################################################################
		'Calcul de la Fraction Solaire avec le VECS et Tecs du Mois "M"

		Tc = TECS(MoisEtudie) - TEF(MoisEtudie)		'Tc = Difference de temperature du circuit pendant que la pompe tourne (à Chaud)
		'SAUF QUE dans Ta on tient compte ici de la perte supplémentaire de l'echangeur (l'eau froide de reseau s'échauffe en passant dans l'échangeur
		Ta = TextDiurne(MoisEtudie) - (TEF(MoisEtudie) + MoyLogDeltaT)	'Ta = Difference de temperature du circuit pendant que la pompe est arretée (à Froid)

		If Stock_Situation = 0 Then
			Tenvext = Stock_Tenv - (TEF(MoisEtudie) + MoyLogDeltaT)
		Else
			Tenvext = Text_(MoisEtudie) - (TEF(MoisEtudie) + MoyLogDeltaT)
		End If

		' Tc stays at TECS - TEF; only Ta and Tenvext carry the exchanger shift.
		terme_a = (BesoinsECS(MoisEtudie) * Emaxi(MoisEtudie)) / (GCapt(MoisEtudie) * CorrIncidence(MoisEtudie) * Scapteur * Etap(MoisEtudie) * K(MoisEtudie) * Tc)
		terme_b = (Ta + (Emaxi(MoisEtudie) / (K(MoisEtudie) / Bcapt(MoisEtudie)))) / Tc
		terme_c = 16.536 * Stock_DS_ET / VECS(MoisEtudie)
		F2(MoisEtudie) = (1.0! / (1.0! + terme_c)) * (terme_b / (1.0! + terme_a) + terme_c * Tenvext / Tc)
		beta = (VECS(MoisEtudie) / (terme_b * Stock_Volume)) * (1.0! + (terme_b * Tc / 80))
		X1ECS = 1.0! + (2.0! / (Math.Exp(2 * (F2(MoisEtudie) ^ 2)) - 1)) + (0.2 * (beta ^ 2))

		FECS(MoisEtudie) = Math.Sqrt(1.0! / X1ECS)
		If FECS(MoisEtudie) < 0.0 Then FECS(MoisEtudie) = 0.0!
		If FECS(MoisEtudie) > 1.0 Then FECS(MoisEtudie) = 1.0!

		ESU(MoisEtudie) = FECS(MoisEtudie) * BesoinsECS(MoisEtudie)

		' ESU uses BesoinsECS alone, so FSAV is at most FECS when BesoinsBouclage is nonnegative.
		FSAV(MoisEtudie) = ESU(MoisEtudie) / (BesoinsECS(MoisEtudie) + BesoinsBouclage(MoisEtudie))
	End Sub
	''' <summary>
	''' This layout gives exactly the results of CalculSolo_010.
	''' </summary>
	Private Sub CalculSolo_012()
		CalculSolo_010()
	End Sub
	Private Sub CalculSolo_013()
		Dim MoisEtudie As Integer
		For MoisEtudie = 1 To 12

			CalculSolo_013_Mois(SCapt, MoisEtudie)
		Next MoisEtudie
	End Sub
	''' <summary>
	''' Loop plus tube exchanger. Each of the two estimates of CalculSolo_003_Mois runs twice: first
	''' without the exchanger to get the warm-up, then with it. The second-pass FECS1 and FECS2 are
	''' then blended by FECS3.
	''' </summary>
	Private Sub CalculSolo_013_Mois(ByVal Scapteur As Single, ByVal MoisEtudie As Integer)

		Dim HA As Single = -2.24
		Dim HB As Single = -0.09
		Dim HC As Single = -0.82
		Dim HD As Single = 3.13
		Dim HE As Single = 2
		Dim HF As Single = 0.09
		Dim HG As Single = 1.41
		Dim HH As Single = 0.09
		Dim HI As Single = 1.07
		Dim Tc As Single, Ta As Single, Tenvext As Single, terme_a As Single, terme_b As Single, terme_c As Single
		Dim FECS1 As Single
		Dim beta As Single, X1ECS As Single
		Dim FECS2 As Single	'La Fraction Solaire ECS = 1 - (Eau Aux/ BesoinEauChaude)
		Dim X2ECS As Single
		Dim FECS3 As Single
		Dim X3ECS As Single
		Dim BesoinsMES As Single
		Dim VMoy As Single
		Dim TMoy As Single
		Dim VET As Single
		Dim TMWCirc As Single

		BesoinsMES = BesoinsECS(MoisEtudie) + BesoinsBouclage(MoisEtudie)
		Vmoy = (VECS(MoisEtudie) / BesoinsECS(MoisEtudie)) * BesoinsMES
		Tmoy = TEF(MoisEtudie) + (BesoinsMES /
			(CpECS * VECS(MoisEtudie) * Tab_LongMois(MoisEtudie))) * 1000

		Tc = TECS(MoisEtudie) - TEF(MoisEtudie)		'Tc = Difference de temperature du circuit pendant que la pompe tourne (à Chaud)
		Ta = TextDiurne(MoisEtudie) - TEF(MoisEtudie)	'Ta = Difference de temperature du circuit pendant que la pompe est arretée (à Froid)

		If Stock_Situation = 0 Then
			Tenvext = Stock_Tenv - TEF(MoisEtudie)
		Else
			Tenvext = Text_(MoisEtudie) - TEF(MoisEtudie)
		End If
		terme_a = (BesoinsMES * Emaxi(MoisEtudie)) / (GCapt(MoisEtudie) * CorrIncidence(MoisEtudie) * Scapteur * Etap(MoisEtudie) * K(MoisEtudie) * Tc)
		terme_b = (Ta + (Emaxi(MoisEtudie) / (K(MoisEtudie) / Bcapt(MoisEtudie)))) / Tc
		terme_c = 16.536 * Stock_DS / Vmoy
		F2(MoisEtudie) = (1.0! / (1.0! + terme_c)) * (terme_b / (1.0! + terme_a) + terme_c * Tenvext / Tc)
		beta = (Vmoy / (terme_b * Stock_Volume)) * (1 + (terme_b * Tc / 80))
		X1ECS = 1 + (2 / (Math.Exp(2 * (F2(MoisEtudie) ^ 2)) - 1)) + (0.2 * (beta ^ 2))

		FECS1 = Math.Sqrt(1 / X1ECS)
		If FECS1 < 0.0 Then FECS1 = 0.0!
		If FECS1 > 1.0 Then FECS1 = 1.0!

		ESU(MoisEtudie) = FECS1 * BesoinsMES
		'######################################################################################
		'             Solo avec echangeur tubulaire chauffe par ballon / Appoint (EC)
		'######################################################################################
		'echangeur ET supposé ayant une Vt/VD=entre 40mn et 1h (on suppose 1.75VD=Vt)

		VET = 1.75 * VECS(MoisEtudie)	'Volume de liquide utile de l'echangeur

		' TMWCirc uses FECS1 from the pass without the exchanger, so that pass must stay before
		' this block.
		TMWCirc = TEF(MoisEtudie) + (FECS1 * (TECS(MoisEtudie) - TEF(MoisEtudie)))

		Dim GammaET As Single
		GammaET = VET * CpECS

		Dim ESU_ET As Single
		ESU_ET = GammaET * (TMWCirc - TEF(MoisEtudie))

		Dim CapETA As Single
		CapETA = KEch_ET / GammaET	'valeur sans unité
		Dim NTUET As Single
		NTUET = CapETA / (1.0! + CapETA)
		Dim MoyLogDeltaT As Single
		MoyLogDeltaT = NTUET * ESU_ET / GammaET

		'####################################################################################################################
		'Calcul de la Fraction Solaire avec le Vmoy et Tecs du Mois "M"

		Tc = TECS(MoisEtudie) - TEF(MoisEtudie)		'Tc = Difference de temperature du circuit pendant que la pompe tourne (à Chaud)
		'SAUF QUE dans Ta on tient compte ici de la perte supplémentaire de l'echangeur (l'eau froide de reseau s'échauffe en passant dans l'échangeur
		Ta = TextDiurne(MoisEtudie) - (TEF(MoisEtudie) + MoyLogDeltaT)	'Ta = Difference de temperature du circuit pendant que la pompe est arretée (à Froid)

		If Stock_Situation = 0 Then
			Tenvext = Stock_Tenv - (TEF(MoisEtudie) + MoyLogDeltaT)
		Else
			Tenvext = Text_(MoisEtudie) - (TEF(MoisEtudie) + MoyLogDeltaT)
		End If

		terme_a = (BesoinsMES * Emaxi(MoisEtudie)) / (GCapt(MoisEtudie) * CorrIncidence(MoisEtudie) * Scapteur * Etap(MoisEtudie) * K(MoisEtudie) * Tc)
		terme_b = (Ta + (Emaxi(MoisEtudie) / (K(MoisEtudie) / Bcapt(MoisEtudie)))) / Tc
		' This pass uses Stock_DS_ET with Vmoy, where the pass without the exchanger used
		' Stock_DS.
		terme_c = 16.536 * Stock_DS_ET / Vmoy
		F2(MoisEtudie) = (1.0! / (1.0! + terme_c)) * (terme_b / (1.0! + terme_a) + terme_c * Tenvext / Tc)
		beta = (Vmoy / (terme_b * Stock_Volume)) * (1 + (terme_b * Tc / 80))
		X1ECS = 1.0! + (2.0! / (Math.Exp(2 * (F2(MoisEtudie) ^ 2)) - 1)) + (0.2 * (beta ^ 2))

		FECS1 = Math.Sqrt(1.0! / X1ECS)
		If FECS1 < 0.0 Then FECS1 = 0.0!
		If FECS1 > 1.0 Then FECS1 = 1.0!

		'Calcul de la Fraction Solaire avec le VECS et Tmoy du Mois "M" pour Toutes les Besoins (ECS + Bouclage) (référence du stockage solo 11)
		Tc = Tmoy - TEF(MoisEtudie)		'Tc = Difference de temperature du circuit pendant que la pompe tourne (à Chaud)
		Ta = TextDiurne(MoisEtudie) - TEF(MoisEtudie)	'Ta = Difference de temperature du circuit pendant que la pompe est arretée (à Froid)

		If Stock_Situation = 0 Then
			Tenvext = Stock_Tenv - TEF(MoisEtudie)
		Else
			Tenvext = Text_(MoisEtudie) - TEF(MoisEtudie)
		End If

		terme_a = (BesoinsMES * Emaxi(MoisEtudie)) / (GCapt(MoisEtudie) * CorrIncidence(MoisEtudie) * Scapteur * Etap(MoisEtudie) * K(MoisEtudie) * Tc)
		terme_b = (Ta + (Emaxi(MoisEtudie) / (K(MoisEtudie) / Bcapt(MoisEtudie)))) / Tc
		terme_c = 16.536 * Stock_DS / VECS(MoisEtudie)
		F2(MoisEtudie) = (1.0! / (1.0! + terme_c)) * (terme_b / (1.0! + terme_a) + terme_c * Tenvext / Tc)
		beta = (VECS(MoisEtudie) / (terme_b * Stock_Volume)) * (1.0! + (terme_b * Tc / 80))
		X1ECS = 1.0! + (2.0! / (Math.Exp(2 * (F2(MoisEtudie) ^ 2)) - 1)) + (0.2 * (beta ^ 2))

		FECS2 = Math.Sqrt(1.0! / X1ECS)
		If FECS2 < 0.0 Then FECS2 = 0.0
		If FECS2 > 1.0 Then FECS2 = 1.0

		'######################################################################################
		'             Solo avec echangeur tubulaire chauffe par ballon / Appoint (EC)
		'######################################################################################
		VET = 1.75 * VECS(MoisEtudie)	'Volume de liquide utile de l'echangeur

		' This warm-up uses FECS2 from the pass just above, with Tmoy rather than TECS; FECS2 is
		' recomputed below with the shift.
		TMWCirc = TEF(MoisEtudie) + (FECS2 * (Tmoy - TEF(MoisEtudie)))

		GammaET = VET * CpECS

		ESU_ET = GammaET * (TMWCirc - TEF(MoisEtudie))

		CapETA = KEch_ET / GammaET	'valeur sans unité
		NTUET = CapETA / (1.0! + CapETA)
		MoyLogDeltaT = NTUET * ESU_ET / GammaET

		Tc = Tmoy - TEF(MoisEtudie)		'Tc = Difference de temperature du circuit pendant que la pompe tourne (à Chaud)
		'SAUF QUE dans Ta on tient compte ici de la perte supplémentaire de l'echangeur (l'eau froide de reseau s'échauffe en passant dans l'échangeur
		Ta = TextDiurne(MoisEtudie) - (TEF(MoisEtudie) + MoyLogDeltaT)	'Ta = Difference de temperature du circuit pendant que la pompe est arretée (à Froid)

		If Stock_Situation = 0 Then
			Tenvext = Stock_Tenv - (TEF(MoisEtudie) + MoyLogDeltaT)
		Else
			Tenvext = Text_(MoisEtudie) - (TEF(MoisEtudie) + MoyLogDeltaT)
		End If

		terme_a = (BesoinsMES * Emaxi(MoisEtudie)) / (GCapt(MoisEtudie) * CorrIncidence(MoisEtudie) * Scapteur * Etap(MoisEtudie) * K(MoisEtudie) * Tc)
		terme_b = (Ta + (Emaxi(MoisEtudie) / (K(MoisEtudie) / Bcapt(MoisEtudie)))) / Tc
		terme_c = 16.536 * Stock_DS_ET / VECS(MoisEtudie)
		F2(MoisEtudie) = (1.0! / (1.0! + terme_c)) * (terme_b / (1.0! + terme_a) + terme_c * Tenvext / Tc)
		beta = (VECS(MoisEtudie) / (terme_b * Stock_Volume)) * (1.0! + (terme_b * Tc / 80))
		X1ECS = 1.0! + (2.0! / (Math.Exp(2 * (F2(MoisEtudie) ^ 2)) - 1)) + (0.2 * (beta ^ 2))

		FECS2 = Math.Sqrt(1.0! / X1ECS)
		If FECS2 < 0.0 Then FECS2 = 0.0
		If FECS2 > 1.0 Then FECS2 = 1.0

		X2ECS = HA + HB * Bcapt(MoisEtudie) / (Kcapt(MoisEtudie) ^ HC)
		X3ECS = HD + HE * Bcapt(MoisEtudie) / (Kcapt(MoisEtudie) ^ HF)
		Dim X3ECS_bis As Single = HG + HH * Bcapt(MoisEtudie) / (Kcapt(MoisEtudie) ^ HI)

		FECS3 = X2ECS + (X3ECS * ((BesoinsBouclage(MoisEtudie) / BesoinsMES) ^ X3ECS_bis))
		If FECS3 < 0.0 Then FECS3 = 0.0
		If FECS3 > 1.0 Then FECS3 = 1.0

		FECS(MoisEtudie) = (FECS3 * FECS1) + ((1.0! - FECS3) * FECS2) 'si FECS3=0 alors FECS2 si FECS3=1 alors FECS1
		If FECS(MoisEtudie) < 0.0 Then FECS(MoisEtudie) = 0.0!
		If FECS(MoisEtudie) > 1.0 Then FECS(MoisEtudie) = 1.0!

		ESU(MoisEtudie) = FECS(MoisEtudie) * BesoinsMES

		FSAV(MoisEtudie) = ESU(MoisEtudie) / (BesoinsECS(MoisEtudie) + BesoinsBouclage(MoisEtudie))
	End Sub
	''' <summary>
	''' Layout with cold water injected into the tank. VHyg at TPisc is turned into an equivalent
	''' volume at TECS and the fraction is computed on it. That fraction is then multiplied by a
	''' factor built from Kcapt / Bcapt and FECS1.
	''' </summary>
	Private Sub CalculSolo_100()

		Dim Mois As Integer
		Dim Ta As Single, Tc As Single, Tenvext As Single, terme_a As Single, terme_b As Single, terme_c As Single
		Dim FECS1 As Single	'La Fraction Solaire ECS = 1 - (Eau Aux/ BesoinEauChaude)
		Dim beta As Single, X1ECS As Single
		Dim HA As Single = 0.36
		Dim HB As Single = 0.62
		Dim HC As Single = 0.04
		Dim HD As Single = 0.32
		Dim HE As Single = -0.39

		For Mois = 1 To 12
			Dim FECS_Bouclage As Single
			'Calcul du VECS en sortie de Ballon avec un volume fictif de soutirage= 1*VD*(T@VECS-Tvec)/(Tvec-Tfreq)
			Dim VEcs_Sortie As Single
			' TECS must differ from TEF. Example: VECS 200, VHyg 100, TPisc 25, TEF 10 and TECS 55
			' give 200 + 100 × 15 / 45 ≈ 233.3. With TPisc = TEF the volume stays VECS.
			VEcs_Sortie = VECS(Mois) + VHyg(Mois) * (TPisc(Mois) - TEF(Mois)) / (TECS(Mois) - TEF(Mois))

			'Calcul de la Besoin correspondant au V'ECS
			Dim BESOIN_V_ECS As Single
			BESOIN_V_ECS = (CpECS * VEcs_Sortie * (TECS(Mois) - TEF(Mois)) * Tab_LongMois(Mois)) / 1000

			Tc = TECS(Mois) - TEF(Mois)			'Tc = Difference de temperature du circuit pendant que la pompe tourne (à Chaud)
			Ta = TextDiurne(Mois) - TEF(Mois)		'Ta = Difference de temperature du circuit pendant que la pompe est arretée (à Froid)

			If Stock_Situation = 0 Then
				Tenvext = Stock_Tenv - TEF(Mois)
			Else
				Tenvext = Text_(Mois) - TEF(Mois)
			End If

			'Calcul de la Fraction Solaire avec le VECS et Tecs du Mois "M" (référence du stockage solo 10)
			terme_a = (BESOIN_V_ECS * Emaxi(Mois)) / (GCapt(Mois) * CorrIncidence(Mois) * SCapt * Etap(Mois) * K(Mois) * Tc)
			terme_b = (Ta + (Emaxi(Mois) / (K(Mois) / Bcapt(Mois)))) / Tc
			terme_c = (16.536 * Stock_DS) / VEcs_Sortie
			F2(Mois) = (1.0! / (1.0! + terme_c)) * (terme_b / (1.0! + terme_a) + terme_c * Tenvext / Tc)
			beta = (VEcs_Sortie / (terme_b * Stock_Volume)) * (1 + (terme_b * Tc / 80))
			X1ECS = 1.0! + (2.0! / (Math.Exp(2 * (F2(Mois) ^ 2)) - 1)) + (0.2 * (beta ^ 2))

			FECS1 = Math.Sqrt(1.0! / X1ECS)
			If FECS1 < 0.0 Then FECS1 = 0.0!
			If FECS1 > 1.0 Then FECS1 = 1.0!

			'Calcul du facteur multiplicatif F
			FECS_Bouclage = HC + HD * FECS1 + HE * FECS1 ^ 2
			' The bracket is 0.04 at FECS1 = 0, about 0.106 near 0.41, and -0.03 at 1. When Kcapt
			' / Bcapt is positive, the factor is above 1 for FECS1 below about 0.93. Example:
			' Kcapt / Bcapt 1 and FECS1 0.5 give 1 + 0.36 × 0.1025 ≈ 1.037.
			FECS_Bouclage = 1 + HA * (Kcapt(Mois) / Bcapt(Mois)) ^ HB * FECS_Bouclage

			'Calcul des Fraction Solaire
			FECS(Mois) = FECS1 * FECS_Bouclage
			' No 0..1 clamp is applied after the product here, unlike in CalculSolo_103.
			ESU(Mois) = FECS(Mois) * BESOIN_V_ECS
			' The denominator uses BESOIN_V_ECS, not BesoinsECS.
			FSAV(Mois) = ESU(Mois) / (BESOIN_V_ECS + BesoinsBouclage(Mois))
		Next
	End Sub

	''' <summary>
	''' Combines CalculSolo_100 with the weighted draw-off temperature of CalculSolo_002_Mois. The
	''' first pass gives F2 for terme_d, the second computes on BesoinPondere, and then the Kcapt /
	''' Bcapt factor applies.
	''' </summary>
	Private Sub CalculSolo_102()
		Dim Mois As Integer
		Dim Ta As Single, Tc As Single, Tenvext As Single, terme_a As Single, terme_b As Single, terme_c As Single
		Dim FECS1 As Single	'La Fraction Solaire ECS = 1 - (Eau Aux/ BesoinEauChaude)
		Dim beta As Single, X1ECS As Single
		' HxA to HxF hold the same values as Tvoulue and A to E in CalculSolo_002_Mois, so both
		' layouts follow the same draw-off temperature curve.
		Dim HxA As Single = 29
		Dim HxB As Single = 0.21
		Dim HxC As Single = 0.64
		Dim HxD As Single = 0.94
		Dim HxE As Single = -1.38
		Dim HxF As Single = 1.73
		Dim HA As Single = 0.36
		Dim HB As Single = 0.62
		Dim HC As Single = 0.04
		Dim HD As Single = 0.32
		Dim HE As Single = -0.39
		Dim FECS_Bouclage As Single
		'Calcul des Fractions solaire et Besoins dans le cas où Il n' a pas de Solaire préalable (calcul type SOLO_002)

		For Mois = 1 To 12
			'Calcul du VECS en sortie de Ballon avec un volume fictif de soutirage= 1*VD*(T@VECS-Tvec)/(Tvec-Tfreq)
			Dim VEcs_Sortie As Single
			VEcs_Sortie = VECS(Mois) + VHyg(Mois) * (TPisc(Mois) - TEF(Mois)) / (TECS(Mois) - TEF(Mois))

			'Calcul de la Besoin correspondant au V'ECS
			Dim BESOIN_V_ECS As Single
			BESOIN_V_ECS = (CpECS * VEcs_Sortie * (TECS(Mois) - TEF(Mois)) * Tab_LongMois(Mois)) / 1000

			Tc = TECS(Mois) - TEF(Mois)			'Tc = Difference de temperature du circuit pendant que la pompe tourne (à Chaud)
			Ta = TextDiurne(Mois) - TEF(Mois)		'Ta = Difference de temperature du circuit pendant que la pompe est arretée (à Froid)

			If Stock_Situation = 0 Then
				Tenvext = Stock_Tenv - TEF(Mois)
			Else
				Tenvext = Text_(Mois) - TEF(Mois)
			End If

			'Calcul de la Fraction Solaire avec le VECS et Tecs du Mois "M" (référence du stockage solo 10)
			terme_a = (BESOIN_V_ECS * Emaxi(Mois)) / (GCapt(Mois) * CorrIncidence(Mois) * SCapt * Etap(Mois) * K(Mois) * Tc)
			terme_b = (Ta + (Emaxi(Mois) / (K(Mois) / Bcapt(Mois)))) / Tc
			terme_c = (16.536 * Stock_DS) / VEcs_Sortie
			F2(Mois) = (1.0! / (1.0! + terme_c)) * (terme_b / (1.0! + terme_a) + terme_c * Tenvext / Tc)
			beta = (VEcs_Sortie / (terme_b * Stock_Volume)) * (1 + (terme_b * Tc / 80))
			X1ECS = 1.0! + (2.0! / (Math.Exp(2 * (F2(Mois) ^ 2)) - 1)) + (0.2 * (beta ^ 2))

			FECS1 = Math.Sqrt(1.0! / X1ECS)
			If FECS1 < 0.0 Then FECS1 = 0.0!
			If FECS1 > 1.0 Then FECS1 = 1.0!

			Dim terme_d As Single
			' The loop share here is taken over BESOIN_V_ECS, and BESOIN_V_ECS + BesoinsBouclage
			' must be nonzero.
			terme_d = HxA * (1.0! + ((BesoinsBouclage(Mois) / (BESOIN_V_ECS + BesoinsBouclage(Mois))) ^ HxB)) * (1.0! + (HxC / (HxD + Math.Exp(HxE * F2(Mois) + HxF))))

			'Temp° de soutirage ponderante d'eau chaude (29°C - Norme NF 2072) multipliee par le contribution de chauffage
			terme_d = Math.Max(terme_d, TECS(Mois))
			Dim BesoinPondere As Single
			BesoinPondere = (CpECS * VEcs_Sortie * (terme_d - TEF(Mois)) * Tab_LongMois(Mois)) / 1000.0

			Tc = terme_d - TEF(Mois)		'Tc = Difference de temperature du circuit pendant que la pompe tourne (à Chaud)
			terme_a = (BesoinPondere * Emaxi(Mois)) / (GCapt(Mois) * CorrIncidence(Mois) * SCapt * Etap(Mois) * K(Mois) * Tc)
			terme_b = (Ta + (Emaxi(Mois) / (K(Mois) / Bcapt(Mois)))) / Tc
			terme_c = (16.536 * Stock_DS) / VEcs_Sortie

			F2(Mois) = (1.0! / (1.0! + terme_c)) * (terme_b / (1.0! + terme_a) + terme_c * Tenvext / Tc)
			beta = (VEcs_Sortie / (terme_b * Stock_Volume)) * (1 + (terme_b * Tc / 80))
			X1ECS = 1.0! + (2.0! / (Math.Exp(2 * (F2(Mois) ^ 2)) - 1)) + (0.2 * (beta ^ 2))

			FECS1 = Math.Sqrt(1.0! / X1ECS)
			If FECS1 < 0.0 Then FECS1 = 0.0!
			If FECS1 > 1.0 Then FECS1 = 1.0!

			'Calcul du facteur multiplicatif F
			FECS_Bouclage = HC + HD * FECS1 + HE * FECS1 ^ 2
			FECS_Bouclage = 1 + HA * (Kcapt(Mois) / Bcapt(Mois)) ^ HB * FECS_Bouclage

			'Calcul des Fraction Solaire
			FECS(Mois) = FECS1 * FECS_Bouclage
			ESU(Mois) = FECS(Mois) * BesoinPondere
			' ESU comes from BesoinPondere while the denominator also includes BesoinsRenPiscine,
			' so FSAV is not bounded by FECS.
			FSAV(Mois) = ESU(Mois) / (BesoinsECS(Mois) + BesoinsBouclage(Mois) + BesoinsRenPiscine(Mois))
		Next
	End Sub
	''' <summary>
	''' Loop layout with pool renewal. The total need includes BesoinsRenPiscine, and FECS1 and
	''' FECS2 are blended as in CalculSolo_003_Mois. The Kcapt / Bcapt factor of CalculSolo_100
	''' applies next, and only then is FECS clamped.
	''' </summary>
	Private Sub CalculSolo_103()
		Dim Mois As Integer
		Dim Ta As Single, Tc As Single, Tenvext As Single, terme_a As Single, terme_b As Single, terme_c As Single
		Dim FECS1 As Single	'La Fraction Solaire ECS = 1 - (Eau Aux/ BesoinEauChaude)
		Dim beta As Single, X1ECS As Single
		Dim FECS2 As Single
		Dim X2ECS As Single
		Dim FECS3 As Single
		Dim X3ECS As Single
		Dim HA As Single = -2.24
		Dim HB As Single = -0.09
		Dim HC As Single = -0.82
		Dim HD As Single = 3.13
		Dim HE As Single = 2
		Dim HF As Single = 0.09
		Dim HG As Single = 1.41
		Dim HH As Single = 0.09
		Dim HI As Single = 1.07
		Dim HPa As Single = 0.36
		Dim HPb As Single = 0.62
		Dim HPc As Single = 0.04
		Dim HPd As Single = 0.32
		Dim HPh As Single = -0.39
		Dim FECS_Bouclage As Single
		For Mois = 1 To 12
			'Calcul de la Besoin correspondant à Volume d'eau équivalente à la Besoin  (Volume Besoin + volume bouclage)
			Dim BESOIN_V_ECS As Single, VECS_BESOIN As Single, Tw As Single
			BESOIN_V_ECS = BesoinsECS(Mois) + BesoinsBouclage(Mois) + BesoinsRenPiscine(Mois)
			VECS_BESOIN = VECS(Mois) / BesoinsECS(Mois) * BESOIN_V_ECS
			Tw = TEF(Mois) + (BESOIN_V_ECS / (CpECS * VECS(Mois) * Tab_LongMois(Mois))) * 1000

			Tc = TECS(Mois) - TEF(Mois)		'Tc = Difference de temperature du circuit pendant que la pompe tourne (à Chaud)
			Ta = TextDiurne(Mois) - TEF(Mois)	'Ta = Difference de temperature du circuit pendant que la pompe est arretée (à Froid)

			If Stock_Situation = 0 Then
				Tenvext = Stock_Tenv - TEF(Mois)
			Else
				Tenvext = Text_(Mois) - TEF(Mois)
			End If

			'Calcul de la Fraction Solaire pour le VW1 (Volume Equivalent de Bouclage)
			terme_a = (BESOIN_V_ECS * Emaxi(Mois)) / (GCapt(Mois) * CorrIncidence(Mois) * SCapt * Etap(Mois) * K(Mois) * Tc)
			terme_b = (Ta + (Emaxi(Mois) / (K(Mois) / Bcapt(Mois)))) / Tc
			terme_c = (16.536 * Stock_DS) / VECS_BESOIN
			F2(Mois) = (1.0! / (1.0! + terme_c)) * (terme_b / (1.0! + terme_a) + terme_c * Tenvext / Tc)
			beta = (VECS_BESOIN / (terme_b * Stock_Volume)) * (1 + (terme_b * Tc / 80))
			X1ECS = 1.0! + (2.0! / (Math.Exp(2 * (F2(Mois) ^ 2)) - 1)) + (0.2 * (beta ^ 2))
			FECS1 = Math.Sqrt(1.0! / X1ECS)
			If FECS1 < 0.0 Then FECS1 = 0.0!
			If FECS1 > 1.0 Then FECS1 = 1.0!

			'Calcul de la Fraction Solaire avec le VECS et Tw du Mois "M" (référence du stockage solo 10)
			Tc = Tw - TEF(Mois)		'Tc = Difference de temperature du circuit pendant que la pompe tourne (à Chaud)
			Ta = TextDiurne(Mois) - TEF(Mois)	'Ta = Difference de temperature du circuit pendant que la pompe est arretée (à Froid)

			terme_a = (BESOIN_V_ECS * Emaxi(Mois)) / (GCapt(Mois) * CorrIncidence(Mois) * SCapt * Etap(Mois) * K(Mois) * Tc)
			terme_b = (Ta + (Emaxi(Mois) / (K(Mois) / Bcapt(Mois)))) / Tc
			terme_c = (16.536 * Stock_DS) / VECS(Mois)
			F2(Mois) = (1.0! / (1.0! + terme_c)) * (terme_b / (1.0! + terme_a) + terme_c * Tenvext / Tc)
			beta = (VECS(Mois) / (terme_b * Stock_Volume)) * (1 + (terme_b * Tc / 80))
			X1ECS = 1.0! + (2.0! / (Math.Exp(2 * (F2(Mois) ^ 2)) - 1)) + (0.2 * (beta ^ 2))
			FECS2 = Math.Sqrt(1.0! / X1ECS)
			If FECS2 < 0.0 Then FECS2 = 0.0
			If FECS2 > 1.0 Then FECS2 = 1.0

			X2ECS = HA + HB * Bcapt(Mois) / (Kcapt(Mois) ^ HC)

			X3ECS = HD + HE * Bcapt(Mois) / (Kcapt(Mois) ^ HF)
			Dim X3ECS_bis As Single = HG + HH * Bcapt(Mois) / (Kcapt(Mois) ^ HI)

			' The loop share is taken over a total that includes BesoinsRenPiscine.
			FECS3 = X2ECS + (X3ECS * ((BesoinsBouclage(Mois) / BESOIN_V_ECS) ^ X3ECS_bis))
			If FECS3 < 0.0 Then FECS3 = 0.0
			If FECS3 > 1.0 Then FECS3 = 1.0

			FECS(Mois) = (FECS3 * FECS1) + ((1.0! - FECS3) * FECS2) 'si FECS3=0 alors FECS2 si FECS3=1 alors FECS1

			'Calcul du facteur multiplicatif F
			FECS_Bouclage = HPc + HPd * FECS(Mois) + HPh * FECS(Mois) ^ 2
			FECS_Bouclage = 1 + HPa * (Kcapt(Mois) / Bcapt(Mois)) ^ HPb * FECS_Bouclage
			' The factor uses the blended FECS, and the clamp after it bounds the final value to
			' 0..1.
			FECS(Mois) = FECS(Mois) * FECS_Bouclage
			If FECS(Mois) < 0.0 Then FECS(Mois) = 0.0
			If FECS(Mois) > 1.0 Then FECS(Mois) = 1.0

			'Calcul des Fraction Solaire (le FSAV() et ESU() concerne ECS+bouclage+rendt piscine)
			ESU(Mois) = FECS(Mois) * (BESOIN_V_ECS)
			' FSAV equals FECS here because ESU and the denominator use the same total.
			FSAV(Mois) = ESU(Mois) / (BesoinsECS(Mois) + BesoinsBouclage(Mois) + BesoinsRenPiscine(Mois))
		Next
	End Sub
End Class
