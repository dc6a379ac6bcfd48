' Designer-generated partial Windows Forms class holding three text columns for a data grid plus
' class-level fields that its methods share.
Imports System.IO
Imports System.Math
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Solo2025Noyau
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers in this class attach to these columns through Handles clauses.
    ''' </summary>
    Friend WithEvents Pro1 As DataGridViewTextBoxColumn
    Friend WithEvents Pro50 As DataGridViewTextBoxColumn
    Friend WithEvents Pro75 As DataGridViewTextBoxColumn


    ''' <summary>
    ''' Kept at class level, so a reader and its current line persist between method calls.
    ''' </summary>
    Dim objStreamReader As StreamReader
    Dim strLine As String
    ''' <summary>
    ''' One Dim types all eight as String, each Nothing until assigned.
    ''' </summary>
    Dim FileNameInstallation, FileNameBesoins, FileNameMeteo, FileNameTempo, FileNameCapteur, Marque_Capteur, Modele_Capteur, Keymark_Capteur As String
    Dim NbStation, NbCommune, NbItem, NbColonne As Integer
    Dim MessageLectureMeteo, MessageLectureCommune, MessageLectureInstallation As String
    Dim SeparateurDecimal As String
    ''' <summary>
    ''' Single fields keep about seven significant digits and start at zero.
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
