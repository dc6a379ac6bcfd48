' Holds the default input values of an installation-entry form as private fields, and supplies the
' form's constructor and its disposal. The fields are initialised before the constructor body
' runs, so every default is already set when InitializeComponent builds the form. Integer
' selectors (the Variante and Def fields) sit beside the numeric parameters.
Partial Public Class AideSaisieInstallation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The variant selectors start at 0 or 1; only VarianteEchangeurPrimaire and VarianteStockageET
    ''' default to 1.
    ''' </summary>
    Private VarianteStockage As Integer = 0
    Private VarianteEchangeurPrimaire As Integer = 1
    Private VarianteStockageET As Integer = 1
    Private VarianteBouclage As Integer = 0
    Private VariantePiscine As Integer = 0

    Private Def_Capteur As Integer = 0
    Private NbCapteurs As Single = 20
    Private Azimuth As Single = 0
    Private Inclinaison As Single = 30
    Private Type_Capteur As String = "Flat Plate Collector"
    Private Scapt_Uni As Single = 1.0!
    ''' <summary>
    ''' Of the efficiency coefficients, only Coef_eta0, Coef_a1 and Coef_a2 are non-zero by default,
    ''' while Coef_a3 to Coef_a8 all start at zero.
    ''' </summary>
    Private Coef_eta0 As Single = 0.8!
    Private Coef_a1 As Single = 3.5!
    Private Coef_a2 As Single = 0.015!
    Private Coef_a3 As Single = 0.0!
    Private Coef_a4 As Single = 0.0!
    Private Coef_a5 As Single = 0.0!
    Private Coef_a6 As Single = 0.0!
    Private Coef_a7 As Single = 0.0!
    Private Coef_a8 As Single = 0.0!
    Private Kd As Single = 0.85!    'Coef Global diffus
    ''' <summary>
    ''' KT_ and KL_ hold identical defaults, stepping by name suffix from 10 to 90 and falling from
    ''' 1.0 to 0.0, with the steepest drop at the end (0.82, 0.57, 0.0).
    ''' </summary>
    Private KT_10 As Single = 1.0
    Private KT_20 As Single = 0.99
    Private KT_30 As Single = 0.99
    Private KT_40 As Single = 0.97
    Private KT_50 As Single = 0.95
    Private KT_60 As Single = 0.91
    Private KT_70 As Single = 0.82
    Private KT_80 As Single = 0.57
    Private KT_90 As Single = 0.0
    Private KL_10 As Single = 1.0
    Private KL_20 As Single = 0.99
    Private KL_30 As Single = 0.99
    Private KL_40 As Single = 0.97
    Private KL_50 As Single = 0.95
    Private KL_60 As Single = 0.91
    Private KL_70 As Single = 0.82
    Private KL_80 As Single = 0.57
    Private KL_90 As Single = 0.0
    Private NbBallon As Integer = 1
    Private Stock_VolUni As Single = 1000
    Private Stock_EpIsol As Single = 100
    Private Stock_NatureIsol As Integer = 0
    Private Stock_Situation As Integer = 0
    Private Stock_Tenv As Single = 18

    Private DefEch As Integer = 0
    Private KEchSpe As Single = 100
    Private EchExt_PuisSpe As Single = 700
    Private EchExt_TPrimOut As Single = 25
    Private EchExt_TSecIn As Single = 20
    Private DefPrimaire As Integer = 0
    Private Primaire_Long As Single = 50
    Private Primaire_KL As Single = 0.2
    Private DefET_EchImm As Integer = 0
    Private ET_KEchImmSpe As Single = 100
    Private DefET_EchExt As Integer = 0
    Private ET_KEchExtSpe As Single = 100
    Private DefET_Circuit As Integer = 0
    Private DefETCircuit_Long As Single = 20
    Private DefETCircuit_KL As Single = 0.2
    Private Def_Bouclage As Integer = 0
    Private Bouclage_Debit As Single = 500
    Private Bouclage_DT As Single = 5.0
    Private Bouclage_Long As Single = 200.0
    Private Bouclage_KL As Single = 0.2
    Private Def_Piscine As Integer = 0
    Private Piscine_Surface As Single = 100.0
    Private Piscine_Profondeur As Single = 1.5
    Private Piscine_Couverture As Single = 8.0
    Private Piscine_ResistCouv As Single = 0.05
    Private Piscine_Situation As Integer = 0
    Private Piscine_Exposition As Integer = 0
    Private Piscine_TempInt As Single = 27.0
    Private Piscine_Renouv As Single = 1.0
    Private Piscine_Echangeur As Integer = 0
    ''' <summary>
    ''' Unlike the other numeric parameters, Piscine_PuissEchSpe is an Integer, so it holds only
    ''' whole numbers.
    ''' </summary>
    Private Piscine_PuissEchSpe As Integer = 100

    ''' <summary>
    ''' VB runs field initializers before this body, so all the defaults above are in place before
    ''' InitializeComponent creates the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the components throws.
        Try
            ' components is released only on an explicit dispose (disposing True) and only when it
            ' exists; during finalization, managed objects are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form

End Class
