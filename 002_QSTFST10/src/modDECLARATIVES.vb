Imports System.Text.RegularExpressions

''' <summary>
''' Holds the state that the wizard pages share as public module fields: the one connection conFIL
''' to QTMFIL10.accdb that frm1000 or frm1025 opens and the later pages write through, and the
''' values each page collects for the pages after it (client, site, admin password, FTP, network
''' folder and e-mail data), which frm1250 finally stores in tblParameter.
''' </summary>
Module modDECLARATIVES
    ''global Datenbank
    Public conFIL As New OleDb.OleDbConnection
    Public cmb As New OleDb.OleDbCommandBuilder
    Public strCONFIL As String
    ''global allgemein
    Public strPcINSTPATH As String '= Verzeichnis in dem QUISY liegt
    Public strPcMELD As String
    Public strPcERRMES As String
    Public strPcINH As String
    Public strPcSQL As String
    ''global Assistent
    Public strPcMANR As String
    Public strPcSTORT As String
    Public strPcQTPWD As String '= Kennwort für admin
    Public strPcFTPADR As String
    Public strPcFTPUSR As String
    Public strPcFTPPWD As String
    Public strPcFTPSTO As String '= FTP-Startordner
    Public strPcNETZ As String '= Netzwerkordner
    Public strPcSMTPADR As String
    Public strPcSMTPUSR As String
    Public strPcSMTPPWD As String
    Public strPcSMTPEIG As String '= eigene E-Mail-Adresse
    Public intPcSMTPPORT As Integer
    Public bolPcSMTPSSL As Boolean

#Region "Editier-Regex"
    Public reNUMGANZ As New Regex("[0123456789" & ControlChars.Tab & ControlChars.Lf & ControlChars.Cr & ControlChars.Back & Chr(24) & "]") ''20120130
#End Region

End Module
