' Holds the form's shared calculation state as private instance fields that every part of this
' partial class can read and write: hourly weather series, monthly aggregates, installation and
' collector parameters with their default values, and monthly intermediate and result arrays. VB
' array bounds are inclusive, so hourly arrays (upper bound 8760) have 8761 slots and monthly ones
' (upper bound 12) have 13, leaving slot 0 spare when hours 1–8760 or months 1–12 are indexed from
' 1. The constructor builds the designer controls, and Dispose releases the designer's component
' container before the base form.
Partial Public Class Solo2025Noyau
    Inherits System.Windows.Forms.Form

    'déclaration des variables globales
	
    Dim TableauMeteo(8760, 43) As String
    ''' <summary>
    ''' Table of strings with 121 rows (0–120) by 4 columns (0–3).
    ''' </summary>
    Dim TableauInstallation(120, 3) As String
	''' <summary>
	''' 35 string slots, indices 0 to 34.
	''' </summary>
	Dim TableauCapteur(34) As String
    ''' <summary>
    ''' Has 44 entries (0–43), the same count as the second dimension of TableauMeteo, so there is
    ''' one header per weather column.
    ''' </summary>
    Dim EnteteMeteo(43) As String
    Dim EnteteCommune(6) As String
	
    ''' <summary>
    ''' The default of 61 is below the table's row upper bound of 120, so rows past it remain unused
    ''' until this value grows.
    ''' </summary>
    Dim NbLigneFichierInstallation As Integer = 61

    ''' <summary>
    ''' Each of these nine series has 8761 slots: one per hour of a 365-day year (365 × 24 = 8760),
    ''' plus index 0.
    ''' </summary>
    Dim T2m(8760) As Single, RH(8760) As Single, G(8760) As Single, Gb(8760) As Single, Gd(8760) As Single, IR(8760) As Single, WS10m(8760) As Single, WD10m(8760) As Single, SP(8760) As Single
    ''' <summary>
    ''' Each variant T1, T2 and T3 pairs an hourly array of 8761 slots with a monthly array of 13
    ''' slots.
    ''' </summary>
    Dim ProductibleH_T1(8760) As Single, Productible_T1(12) As Single, ProductibleH_T2(8760) As Single, Productible_T2(12) As Single, ProductibleH_T3(8760) As Single, Productible_T3(12) As Single
    Dim VECS(12) As Single, TECS(12) As Single, VHyg(12) As Single, TPisc(12) As Single, Piscine_Ouverte(12) As Single, Piscine_Besoins(12) As Single
    Dim TPiscine(12) As Single, Tab_JourRef(12) As Single, Tab_LongMois(12) As Single, Tab_FinMois(12) As Single


    ''' <summary>
    ''' The variant selectors and the Def_ flags below are plain integers whose defaults are 0 or 1.
    ''' </summary>
    Dim VarianteStockage As Integer = 0
    Dim VarianteEchangeurPrimaire As Integer = 1
    Dim VarianteStockageET As Integer = 1
    Dim VarianteBouclage As Integer = 0

    Dim VariantePiscine As Integer = 0
    Dim Def_Capteur As Integer = 0
    Dim NbCapteurs As Single = 20
    Dim Azimuth As Single = 0
    Dim Inclinaison As Single = 30
    Dim Type_Capteur As String = "Flat Plate Collector"
    Dim Scapt_Uni As Single = 1
    Dim Coef_eta0 As Single = 0.8
    Dim Coef_a1 As Single = 3.5
    Dim Coef_a2 As Single = 0.015
    Dim Coef_a3 As Single = 0
    Dim Coef_a4 As Single = 0
    Dim Coef_a5 As Single = 0
    Dim Coef_a6 As Single = 0
    Dim Coef_a7 As Single = 0
    Dim Coef_a8 As Single = 0
    ''' <summary>
    ''' The KT_ and KL_ series each hold nine values at steps of 10 from 10 to 90. By default both
    ''' series are identical and fall from 1 to 0.
    ''' </summary>
    Dim Kd As Single = 0.85
    Dim KT_10 As Single = 1
    Dim KT_20 As Single = 0.99
    Dim KT_30 As Single = 0.99
    Dim KT_40 As Single = 0.97
    Dim KT_50 As Single = 0.95
    Dim KT_60 As Single = 0.91
    Dim KT_70 As Single = 0.82
    Dim KT_80 As Single = 0.57
    Dim KT_90 As Single = 0
    Dim KL_10 As Single = 1
    Dim KL_20 As Single = 0.99
    Dim KL_30 As Single = 0.99
    Dim KL_40 As Single = 0.97
    Dim KL_50 As Single = 0.95
    Dim KL_60 As Single = 0.91
    Dim KL_70 As Single = 0.82
    Dim KL_80 As Single = 0.57
    Dim KL_90 As Single = 0
    Dim NbBallon As Integer = 1
    Dim Stock_VolUni As Single = 1000
    Dim Stock_EpIsol As Single = 100
    Dim Stock_NatureIsol As Integer = 0
    Dim Stock_Situation As Integer = 0
    Dim Stock_Tenv As Single = 18
    Dim DefEch As Integer = 0
    Dim KEchSpe As Single = 100
    Dim EchExt_PuisSpe As Single = 700
    Dim EchExt_TPrimOut As Single = 25
    Dim EchExt_TSecIn As Single = 20
    Dim DefPrimaire As Integer = 0
    Dim Primaire_Long As Single = 50
    Dim Primaire_KL As Single = 0.2
    Dim DefET_EchImm As Integer = 0
    Dim ET_KEchImmSpe As Single = 100
    Dim DefET_EchExt As Integer = 0
    Dim ET_KEchExtSpe As Single = 100
    Dim DefET_Circuit As Integer = 0
    Dim DefETCircuit_Long As Single = 20
    Dim DefETCircuit_KL As Single = 0.2
    Dim Def_Bouclage As Integer = 0
    Dim Bouclage_Debit As Single = 500
    Dim Bouclage_DT As Single = 5
    Dim Bouclage_Long As Single = 200
    Dim Bouclage_KL As Single = 0.2
    Dim Def_Piscine As Integer = 0
    Dim Piscine_Surface As Single = 100
    Dim Piscine_Profondeur As Single = 1.5
    Dim Piscine_Couverture As Single = 8
    Dim Piscine_ResistCouv As Single = 0.05
    Dim Piscine_Situation As Integer = 0
    Dim Piscine_Exposition As Integer = 0
    Dim Piscine_TempInt As Single = 27
    Dim Piscine_Renouv As Single = 1
    Dim Piscine_Echangeur As Integer = 0
    Dim Piscine_PuissEchSpe As Integer = 100

    'paramètres meteorologiques stockés par mois
    Dim Text_(12) As Single
    ''' <summary>
    ''' Like Text_ above, every monthly array in this group has 13 slots, indices 0 to 12.
    ''' </summary>
    Dim TextDiurne(12) As Single
    Dim TEF(12) As Single
    Dim HR(12) As Single
    Dim GHori(12) As Single
    Dim GCapt(12) As Single
    Dim GLO(12) As Single
    Dim VVent(12) As Single
    Dim CorrIncidence(12) As Single
    Dim Patm(12) As Single
    Dim Emaxi(12) As Single

    'paramètres meteorologiques stockés par heure
    Dim GCaptH(8760) As Single
    ''' <summary>
    ''' Same 8761-slot hourly layout as the weather series above.
    ''' </summary>
    Dim GValoH(8760) As Single

    'constantes intermediaires calcul ECS
    Dim Bcapt(12) As Single
    Dim Kcapt(12) As Single
    Dim K(12) As Single
    Dim Bc(12) As Single
    Dim Kc(12) As Single
    Dim Etap(12) As Single

    'besoins
    Dim BesoinsECS(12) As Single
    Dim BesoinsChauffagePiscine(12) As Single
    Dim BesoinsRenPiscine(12) As Single
    Dim BesoinsBouclage(12) As Single

    'bilan ECS
    Dim FECS(12) As Single
    Dim FSAV(12) As Single
    Dim ESU(12) As Single
    Dim F2(12) As Single
    Dim ESU_Piscine(12) As Single

    'Requise par le Concepteur Windows Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes MyBase.Dispose run even if disposing the components throws. The components
        ' are released only on an explicit Dispose (disposing True) and only when the designer
        ' created a container.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
