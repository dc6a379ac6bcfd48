' Declares the designer-generated controls of a Windows form for entering installation data: radio
' button pairs inside group boxes for exposure, situation and exchanger choices, labelled text
' boxes for temperature and exchanger power, and the current installation file name.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class AideSaisieInstallation
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers in other parts of this partial class attach to these controls
    ''' through Handles clauses.
    ''' </summary>
    Friend WithEvents RadioButtonPiscine_Exposition1 As RadioButton
    Friend WithEvents RadioButtonPiscine_Exposition0 As RadioButton
    Friend WithEvents GroupBoxSituationBassins As GroupBox
    Friend WithEvents RadioButtonPiscine_Situation1 As RadioButton
    Friend WithEvents RadioButtonPiscine_Situation0 As RadioButton
    Friend WithEvents GroupBoxBassinInterieur As GroupBox
    Friend WithEvents TextBoxPiscine_TempInt As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents GroupBoxEchangeurPiscine As GroupBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents RadioButton4 As RadioButton
    Friend WithEvents RadioButtonPiscine_Echangeur1 As RadioButton
    Friend WithEvents RadioButtonPiscine_Echangeur0 As RadioButton
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents TextBoxPiscine_PuissEchSpe As TextBox
    Friend WithEvents Label29 As Label

    ''' <summary>
    ''' Dim at class level makes this field Private, but every part of the partial class can still
    ''' reach it.
    ''' </summary>
    Dim FileNameInstallation As String 'Nom du fichier Installation en cours d'utilisation
End Class
