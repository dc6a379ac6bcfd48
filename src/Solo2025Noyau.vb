Imports System.IO
Imports System.Math
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Solo2025Noyau
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Pro1 As DataGridViewTextBoxColumn
    Friend WithEvents Pro50 As DataGridViewTextBoxColumn
    Friend WithEvents Pro75 As DataGridViewTextBoxColumn


    ''' <summary>
    ''' Fields declared with Dim at class level are private to this form and keep their values
    ''' between button clicks, so each computation sees whatever the last file read left here.
    ''' </summary>
    Dim objStreamReader As StreamReader
    Dim strLine As String
    ''' <summary>
    ''' These strings start as Nothing, not as an empty string, until a value is assigned.
    ''' </summary>
    Dim FileNameInstallation, FileNameBesoins, FileNameMeteo, FileNameTempo, FileNameCapteur, Marque_Capteur, Modele_Capteur, Keymark_Capteur As String
    ''' <summary>
    ''' Integer counters start at 0, so a loop bounded by one of them runs no iterations until it is
    ''' set.
    ''' </summary>
    Dim NbStation, NbCommune, NbItem, NbColonne As Integer
    Dim MessageLectureMeteo, MessageLectureCommune, MessageLectureInstallation As String
    Dim SeparateurDecimal As String
    ''' <summary>
    ''' Single keeps about seven significant digits, so sums over many values can drift in the last
    ''' digits.
    ''' </summary>
    Dim Latitude, Longitude As Single
    Dim T1_Productible, T2_Productible, T3_Productible As Single
    Dim CpECS, CpET, Sigma, Albedo As Single
    Dim VarianteCalcul As Integer

    Dim SCapt As Single
    Dim KtPrim As Single
    Dim Stock_DS, Stock_Volume, Stock_DS_ET As Single
    Dim KEch_ET As Single



End Class
