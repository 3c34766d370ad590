Option Explicit On
Option Strict On

Imports System.Data.OleDb

Partial Public Class clsDB
    ''' <summary>
    ''' Holds the process-wide and per-object state the program uses to reach its OleDb databases:
    ''' shared connection strings and two shared connections, per-object connections, and, for each
    ''' data area, a set of command, adapter, table and current-row holders next to typed value
    ''' fields that carry one record's columns. Data runs from a connection string into a
    ''' connection, through a command and an adapter's Fill into a table, then to one row whose
    ''' columns are copied into the typed fields. Shared members exist once for the whole process.
    ''' Every other member is separate on each clsDB object, so two objects never see each other's
    ''' tables, rows or values.
    ''' </summary>
    Public Shared strCONFIL As String   'Connectionstring zur FD.mdb
    Public Shared strCONLOC As String   'Connectionstring zur LO.mdb
    Public Shared strCONMES As String   'Connectionstring zur Laufzeit-Exceptions-DB
    Public Shared strCONTMP As String   'Connectionstring zur LA.mdb
    Public Shared strCONPWD As String   'Connectionstring nach MES
    ''' <summary>
    ''' A Shared String with no initializer starts as Nothing, not as an empty string, and stays
    ''' Nothing until some code assigns it.
    ''' </summary>
    Public Shared strABC As String

    '--- ClsMes
    Private strCFGPATH As String
    Private strZTWERT As String

    ''' <summary>
    ''' The message fields start at their type defaults on each new object: the strings are Nothing,
    ''' the Booleans are False and tMESSEC is 0. A reader that runs before any assignment sees those
    ''' values, not values left over from another object.
    ''' </summary>
    Public tMESOBJ As String    'Objekt
    Public tMESNR As String 'Nachrichten-Nummer
    Public tMESTYP As String    'Bezeichnung
    Public tMESHED As String    'Art
    Public tMESTX As String 'Kurztext
    Public tMESYES As Boolean   'Ja
    Public tMESNO As Boolean    'Nein
    Public tMESCAN As Boolean   'Abbruch
    Public tMESOK As Boolean    'OK
    Public tMESSFY As Boolean   'Nachricht für
    Public tMESSFN As Boolean   'Nicht wieder melden
    Public tMESSFC As Boolean   'Abbrechen
    Public tMESSFO As Boolean   'OK
    Public tMESSEC As Integer  'Sekunden

    Private drCA As DataRow
    ''' <summary>
    ''' Int64 and Long are the same type in Visual Basic, so tCAOBJ and tACOBJ assign to and from
    ''' the Long fields elsewhere with no conversion.
    ''' </summary>
    Public tCAOBJ As Int64
    Public tCANR As Integer
    Public tCALNG As String
    Public tCAHLP As String
    Public tCACAP As String

    Public drEX As DataRow
    ''' <summary>
    ''' Under Option Strict On, a DataRow column is typed Object, so copying it into these fields
    ''' needs an explicit CLng, CStr or CInt. A database null arrives as DBNull.Value, which those
    ''' conversions reject with InvalidCastException, so nullable columns must be tested before
    ''' conversion.
    ''' </summary>
    Public tEXLFDNR As Long
    Public tEXNAME As String
    Public tEXBEZ As String
    Public tEXDATTYP As Integer
    Public tEXNR As Integer

    Public drLD As DataRow
    Public tLDLAND As String
    Public tLDKURZ As String
    Public tLDLFDNR As Long
    Public tLDDATEV As String

    Public drBL As DataRow
    Public tBLKURZ As String
    Public tBLBEZ As String

    Public drMEN As DataRow
    Public tMENNR As Integer
    Public tMENLNG As String
    Public tMENPKT As String
    Public tMENTXT As String
    Public tMENOBJ As String

    Public drOJ As DataRow
    Public tOBJNR As Long
    Public tOBJLANG As String
    Public tOBJBEZ As String

    '--- clsPara
    Private drPA As DataRow
    Public tPALFDNR As Long
    Public tPALIZENZ As String
    Public tPASUNR As String
    Public tPAKENNWORT As String
    Public tPAFTPADR As String
    Public tPAFTPUSR As String
    Public tPAFTPPWD As String
    Public tPAFTPSTO As String
    Public tPANWO As String
    Public tPADAINT As Integer
    Public tPASPRACHE As String
    Public tPASMTPNAM As String
    Public tPASMTPUSR As String
    Public tPASMTPPWD As String
    Public tPASMTPSSL As Boolean
    ''' <summary>
    ''' tPAMANDANT and tPASTANDORT are Long, while most MANR and STORT fields are String, so
    ''' comparing them needs an explicit conversion. For example, CLng("007") gives 7 and CStr(7L)
    ''' gives "7", so leading zeros are lost going through the Long.
    ''' </summary>
    Public tPAMANDANT As Long
    Public tPASTANDORT As Long
    Public tPAPERSNR As String

    '--- ClsBuchung
    Private drBK As DataRow
    Public tBKLFDNR As Long
    ''' <summary>
    ''' tBKDATUM is Long here, tPMDATUM and tPKDATUM are Integer, tAMDATUM is String and tFTDATUM is
    ''' Date. Moving a value between them always needs a conversion, and CInt throws
    ''' OverflowException for a Long above 2,147,483,647.
    ''' </summary>
    Public tBKDATUM As Long
    Public tBKPNID As Long
    Public tBKMANR As String
    Public tBKSTORT As String
    Public tBKKEY As Long   'Key-Wert
    Public tBKKOST As String
    Public tBKAUFTRAG As String
    Public tBKSNR As Integer
    Public tBKWOAZ As Double
    ''' <summary>
    ''' The start, end and total values are independent Integer fields, so nothing in these
    ''' declarations keeps a total in step with its start and end; whatever fills one must fill the
    ''' others.
    ''' </summary>
    Public tBKKERNANF As Integer
    Public tBKKERNEND As Integer
    Public tBKSANF As Integer
    Public tBKSEND As Integer
    Public tBKKARANF As Integer
    Public tBKKAREND As Integer
    Public tBKPTYP As Integer
    Public tBKP1ANF As Integer
    Public tBKP1END As Integer
    Public tBKP1GES As Integer
    Public tBKP2ANF As Integer
    Public tBKP2END As Integer
    Public tBKP2GES As Integer
    Public tBKP3ANF As Integer
    Public tBKP3END As Integer
    Public tBKP3GES As Integer
    Public tBKZUS1 As Integer
    Public tBKZUSTYP1 As Integer
    Public tBKWOTAG As Integer
    Public tBKZUS2 As Integer
    Public tBKZUSTYP2 As Integer
    Public tBKZUS3 As Integer
    Public tBKZUSTYP3 As Integer
    Public tBKEXPORT As Integer

    Private drBP As DataRow
    Public tBPBKLFD As Long
    Public tBPLFDNR As Long
    ''' <summary>
    ''' tBPZEIT and tBPBSKEY are Long, while the matching tBUPZEIT, tBUPBSKEY, tAKZEIT and tAKBSKEY
    ''' are Integer. Copying from these into the Integer fields needs CInt, which throws
    ''' OverflowException above 2,147,483,647.
    ''' </summary>
    Public tBPZEIT As Long
    Public tBPBSKEY As Long

    '--- clsLeader
    Public drLE As DataRow
    Public tLEOBJNR As Long
    ''' <summary>
    ''' The five tLEF values are separate String fields, not an array, so code that handles them in
    ''' turn must name each one.
    ''' </summary>
    Public tLEF01 As String
    Public tLEF02 As String
    Public tLEF03 As String
    Public tLEF04 As String
    Public tLEF05 As String

    '--- clsLohnpa
    Private drLP As DataRow
    Public tLPSTORT As Long
    Public tLPBTRNR As Long
    Public tLPNR As String
    Public tLPAKTIV As Boolean
    Public tLPNACH As String
    Public tLPVOR As String
    ''' <summary>
    ''' Double keeps halves exactly, so 12.5 stays 12.5, but sums of some decimals round in binary:
    ''' 0.1 + 0.2 is not exactly 0.3, so equality tests on these day counts can fail unexpectedly.
    ''' </summary>
    Public tLPURLTAGE As Double
    Public tLPURLANF As Long
    Public tLPURLREST As Double
    Public tLPZEITKTO As Long
    Public tLPZMNR As Long
    Public tLPKOST As String

    '--- clsAbKopf
    Public drAK As DataRow
    Public drAKF As DataRow
    Public tAKBULFD As Long
    Public tAKLFDNR As Long
    Public tAKZEIT As Integer
    Public tAKBSKEY As Integer
    Public tAKGPS As String

    '--- clsAbMonat
    Public drAM As DataRow
    Public drAMF As DataRow
    Public tAMLFDNR As Long
    Public tAMJAHR As Integer
    ''' <summary>
    ''' Byte holds 0 to 255. tAMMONAT + 1 is computed as Integer, so storing it back needs CByte
    ''' under Option Strict, and CByte(256) or CByte(-1) throws OverflowException.
    ''' </summary>
    Public tAMMONAT As Byte
    Public tAMMAND As String
    Public tAMSTORT As String
    Public tAMPNNR As String
    Public tAMPNNAME As String
    Public tAMTAG As Byte
    Public tAMBEGINN As Integer
    Public tAMPAUSE As Integer
    Public tAMENDE As Integer
    Public tAMARBZEIT As Integer
    Public tAMFEHLT As String
    Public tAMBEMERK As String
    ''' <summary>
    ''' tAMDATUM is a String, unlike the numeric and Date fields that share the DATUM name
    ''' elsewhere, so sorting or comparing it works on text: "10" sorts before "9".
    ''' </summary>
    Public tAMDATUM As String

    '--- clsAbtAusw
    Public drAT As DataRow
    Public drATF As DataRow
    Public tATPNNR As String
    Public tATNAME As String
    Public tATTYP As String
    Public tATHINWEIS As String
    ''' <summary>
    ''' Nine numbered SZ and BS pairs are declared as separate fields rather than an array, so a
    ''' loop cannot index them; each pair must be named, and a tenth pair would need new
    ''' declarations.
    ''' </summary>
    Public tATSZ1 As Integer
    Public tATBS1 As Integer
    Public tATSZ2 As Integer
    Public tATBS2 As Integer
    Public tATSZ3 As Integer
    Public tATBS3 As Integer
    Public tATSZ4 As Integer
    Public tATBS4 As Integer
    Public tATSZ5 As Integer
    Public tATBS5 As Integer
    Public tATSZ6 As Integer
    Public tATBS6 As Integer
    Public tATSZ7 As Integer
    Public tATBS7 As Integer
    Public tATSZ8 As Integer
    Public tATBS8 As Integer
    Public tATSZ9 As Integer
    Public tATBS9 As Integer

    '--- clsAufAuto
    Public drAZ As DataRow
    Public drAZF As DataRow
    Public tAZLFDNR As Long
    Public tAZAUFNR As String
    Public tAZAUFSUM As String
    ''' <summary>
    ''' Each SUM string sits beside its own Long field. They are separate values, so changing the
    ''' Long leaves the string unchanged unless code rewrites it too.
    ''' </summary>
    Public tAZAUFMIN As Long
    Public tAZAZPNNR As String
    Public tAZPNSUM As String
    Public tAZPNMIN As Long
    Public tAZNACH As String
    Public tAZVOR As String
    Public tAZBUDAT As Integer
    Public tAZBUDATTX As String
    Public tAZTAGSUM As String
    Public tAZTAGMIN As Long
    Public tAZKSTNR As String
    Public tAZKSBEZ As String
    Public tAZKSSUM As String
    Public tAZKSMIN As Long
    Public tAZABNR As String
    Public tAZABBEZ As String
    Public tAZABSUM As String
    Public tAZABMIN As Long

    '--- clsMadaT
    Public drMT As DataRow
    Public tMTLFDNR As Long
    Public tMTMANR As String
    Public tMTSTORT As String
    Public tMTPNNR As String
    Public tMTJAHR As Integer
    Public tMTMONAT As Integer
    Public tMTNAME As String
    Public tMTABTL As String
    Public tMTABTLTX As String
    Public tMTKST As String
    Public tMTKSTTX As String
    Public tMTBEMERK As String
    ''' <summary>
    ''' tMTGESAZ through tMTFORTG share their suffixes and types with tMOGESAZ through tMOFORTG, so
    ''' values copy between the two sets field by field without conversion.
    ''' </summary>
    Public tMTGESAZ As Integer
    Public tMTSTDAZ As Integer
    Public tMTKTOAZ As Integer
    Public tMTURLTG As Double
    Public tMTSOUTG As Double
    Public tMTKRATG As Double
    Public tMTFEHLT As Double
    Public tMTKIKTG As Double
    Public tMTFORTG As Double

    '--- clsTextPool
    Public drTP As DataRow
    Public tTPLFDNR As Long
    Public tTPTAG As String
    Public tTPTYP As String

    '--- clsPerMem
    Public drPM As DataRow
    Public tPMMANR As String
    Public tPMSTORT As String
    Public tPMPNNR As String
    ''' <summary>
    ''' tPMDATUM is Integer, so a Long date value from another area must pass through CInt before it
    ''' fits here.
    ''' </summary>
    Public tPMDATUM As Integer
    Public tPMLFDNR As Long
    Public tPMNAME As String
    Public tPMTEXT As String
    Public tPMDRUDAT As String

    '--- clsKopierer / clsUserPrint
    Public drUP As DataRow
    Public drUPF As DataRow
    Public tUPPNNR As String
    Public tUPABTLNR As String

    '--- clsUrlPruef
    Public drUL As DataRow
    Public tULJAHR As Integer
    Public tULMONAT As Integer
    ''' <summary>
    ''' tULJAHR and tULMONAT are Integer, while tAMJAHR is Integer but tAMMONAT is Byte, so copying
    ''' a month into tAMMONAT needs CByte.
    ''' </summary>
    Public tULPNNR As String

    Public dr0 As DataRow
    ''' <summary>
    ''' There is one reader field. Assigning a new reader replaces the reference without closing the
    ''' old one, and an unclosed OleDbDataReader keeps its connection in use until Close or Dispose
    ''' is called on it.
    ''' </summary>
    Public dtr As OleDbDataReader

    '--- Absenz-Abrechnung-Kopf
    Public drAB As DataRow
    Public drABF As DataRow
    Public tABLFDNR As Long ' lfdnr: Laufendes Datensatz-Nummer
    Public tABMANR As String    ' manr: Mandanten-Nummer
    Public tABSTORT As String   ' stort: Standort-Nummer
    Public tABNR As String    ' nr: (AB-Nummer) Nummer der Abrechnung
    Public tABBEZ As String    ' bez: Bezeichnung der Abrechnung

    Public drAC As DataRow
    Public drACF As DataRow
    ''' <summary>
    ''' tACTYP is a Byte, so type values above 255 cannot be stored in it; CByte throws
    ''' OverflowException for them.
    ''' </summary>
    Public tACTYP As Byte   'Typ
    Public tACNAME As String    'Name
    Public tACOBJ As Int64  'Objekt-Nr
    Public tACOFF As Boolean    'System
    Public tACAEN As Boolean    'user-geändert
    Public tACLOE As Boolean    'gelöscht
    Public tACNEU As Boolean    'Neu Sysstem
    Public tACTEIL As Boolean   'Teil-Firmen
    Public tACDRU As Boolean    '0=nicht drucken, 1=Drucken
    Public tACEXP As Boolean    '0=nicht exportieren, 1=Exportieren

    Public drAU As DataRow
    Public drAUF As DataRow
    Public tAUMANR As String
    Public tAUSTORT As String
    Public tAUNR As String
    Public tAUBEZ As String
    Public tAUBEMERK As String
    ''' <summary>
    ''' Date fields start at Date.MinValue, 1 January of year 1, on a new object, not at Nothing, so
    ''' an unset date can only be recognised by comparing it with Date.MinValue.
    ''' </summary>
    Public tAUTRANSDAT As Date
    Public tAUERFDAT As Date
    Public tAUERLEDIGT As Boolean

    '--- clsBuchungkopf
    Public drBUK As DataRow
    Public drBUKF As DataRow
    Public tBUKMANR As String
    Public tBUKSTORT As String
    Public tBUKDATUM As Long
    Public tBUKPNNR As String
    Public tBUKLFDNR As Long
    Public tBUKKST As String
    Public tBUKABTL As String
    ''' <summary>
    ''' The Z-prefixed Integer fields sit beside each start and end value as separate fields, so
    ''' each pair is kept in step only by whatever code assigns them.
    ''' </summary>
    Public tBUKSNR As Integer
    Public tBUKZTAG As Integer
    Public tBUKTAZ As Double
    Public tBUKKERNANF As Integer
    Public tBUKZAANF As Integer
    Public tBUKKERNEND As Integer
    Public tBUKZAEND As Integer
    Public tBUKSANF As Integer
    Public tBUKZANF As Integer
    Public tBUKSEND As Integer
    Public tBUKZEND As Integer
    Public tBUKKARANF As Integer
    Public tBUKZKARANF As Integer
    Public tBUKKAREND As Integer
    Public tBUKZKAREND As Integer
    Public tBUKP1TYP As Integer
    Public tBUKP1ANF As Integer
    Public tBUKP1END As Integer
    Public tBUKP1GES As Integer
    Public tBUKP2TYP As Integer
    Public tBUKP2ANF As Integer
    Public tBUKP2END As Integer
    Public tBUKP2GES As Integer
    Public tBUKP3TYP As Integer
    Public tBUKP3ANF As Integer
    Public tBUKP3END As Integer
    Public tBUKP3GES As Integer

    Public drBUP As DataRow
    Public drBUPF As DataRow
    ''' <summary>
    ''' tBUPBULFD and tBUPLFDNR are Long, while tBUPZEIT and tBUPBSKEY are Integer, so a single
    ''' record mixes widths and each column needs its own conversion.
    ''' </summary>
    Public tBUPBULFD As Long
    Public tBUPLFDNR As Long
    Public tBUPZEIT As Integer
    Public tBUPBSKEY As Integer
    Public tBUPGPS As String

    '--- clsBuchSchl
    Public drBS As DataRow
    Public tBSLFDNR As Long
    Public tBSKEY As Integer
    Public tBSTEXT As String
    Public tBSKURZ As String
    ''' <summary>
    ''' The Boolean flags start False on a new object, so a key whose flags were never read from a
    ''' row counts as having every flag off.
    ''' </summary>
    Public tBSAZEIN As Boolean
    Public tBSAZAUS As Boolean
    Public tBSAZZAEHL As Boolean
    Public tBSURLAUB As Boolean
    Public tBSFREI As Boolean
    Public tBSKRANK As Boolean
    Public tBSFEHLT As Boolean
    Public tBSAUHAU As Boolean

    '--- clsEiAu
    Public drEP As DataRow
    ''' <summary>
    ''' A DataSet can hold several tables. A Fill into it without a table name writes to a table
    ''' named "Table", creating it the first time and adding to it after that, so two unnamed fills
    ''' land in the same table.
    ''' </summary>
    Public dsEP As DataSet
    Public drEPF As DataRow
    Public drEPF2 As DataRow
    Public tEPMANR As String
    Public tEPSTORT As String
    Public tEPPNNR As String
    Public tEPDATUM As Long
    Public tEPVON As Integer
    Public tEPBIS As Integer
    Public tEPDATANZ As Date
    Public tEPBEMERK As String

    '--- clsFeier
    Public drFT As DataRow
    Public drFTF As DataRow
    Public tFTLFDNR As Long
    Public tFTMANR As String
    Public tFTSTORT As String
    Public tFTDATUM As Date
    Public tFTBEZ As String
    Public tFTANF As Integer
    ''' <summary>
    ''' tFTDATUM is Date and tFTDATLNG is Long, and they are independent fields; nothing here
    ''' derives one from the other, so both must be set together.
    ''' </summary>
    Public tFTDATLNG As Long

    '--- clsKarteWin
    Public drKW As DataRow
    Public drKWF As DataRow
    ''' <summary>
    ''' tKWLFDNR is Integer, while most LFDNR fields are Long, so CInt on a Long number above
    ''' 2,147,483,647 throws OverflowException when it is copied in.
    ''' </summary>
    Public tKWLFDNR As Integer
    Public tKWNAME As String
    Public tKWKENN As String
    Public tKWMANR As String
    Public tKWSTORT As String

    '--- clsKst
    Public drKS As DataRow
    Public drKSF As DataRow
    Public tKSLFDNR As Long
    Public tKSMANR As String
    Public tKSSTORT As String
    Public tKSNR As String
    Public tKSBEZ As String

    '--- clsLizenz
    Public drLZ As DataRow
    Public tLZLIZENZ As String

    '--- clsMandant
    Public drMA As DataRow
    ''' <summary>
    ''' dsMA is a DataSet beside dtMA, so rows filled into one are not seen in the other unless the
    ''' same table object is referenced by both.
    ''' </summary>
    Public dsMA As DataSet
    Public tMANR As String
    Public tMABEZ As String
    Public tMABERATER As String
    Public tMAMANDANT As String
    Public tMADAVORD As String

    '--- clsMoAbZ
    Public drMO As DataRow
    Public drMOF As DataRow
    Public tMOLFDNR As Long
    Public tMOMANR As String
    Public tMOSTORT As String
    Public tMOPNNR As String
    Public tMOJAHR As Integer
    Public tMOMONAT As Integer
    Public tMOBEMERK As String
    Public tMOGESAZ As Integer
    Public tMOSTDAZ As Integer
    Public tMOKTOAZ As Integer
    Public tMOURLTG As Double
    Public tMOSOUTG As Double
    Public tMOKRATG As Double
    Public tMOFEHLT As Double
    Public tMOKIKTG As Double
    Public tMOFORTG As Double

    '--- clsPfwe
    Public drPF As DataRow
    Public drPFF As DataRow
    Public tPFLFDNR As Long
    Public tPFMANR As String
    Public tPFSTORT As String
    Public tPFPENR As Long
    Public tPFSTDKAL As Integer
    Public tPFBUNR As Long
    Public tPFINTVAL As Integer
    Public tPFLIZENZ As String
    ''' <summary>
    ''' The eight tPFFREI flags are separate Booleans that start False, so an unread record shows
    ''' all of them as not set.
    ''' </summary>
    Public tPFFREIMO As Boolean
    Public tPFFREIDI As Boolean
    Public tPFFREIMI As Boolean
    Public tPFFREIDO As Boolean
    Public tPFFREIFR As Boolean
    Public tPFFREISA As Boolean
    Public tPFFREISO As Boolean
    Public tPFFREIFT As Boolean
    Public tPFSTDARBTAG As Integer
    Public tPFSMTP As String
    Public tPFEMUSR As String
    Public tPFEMPWD As String
    ''' <summary>
    ''' tPFEMPORT is a String, so any numeric use needs CInt or Integer.Parse; CInt("abc") throws
    ''' InvalidCastException and CInt("") does too.
    ''' </summary>
    Public tPFEMPORT As String
    Public tPFEMEIG As String
    Public tPFEMAUTH As Boolean
    Public tPFEMSSL As Boolean
    Public tPFSFTP As Boolean
    Public tPFFTPADR As String
    Public tPFFTPUSR As String
    Public tPFFTPPWD As String
    Public tPFFTPSTO As String
    Public tPFFTPFPT As String
    Public tPFEXPATH As String
    Public tPFPNTRANS As Integer
    Public tPFAUTRANS As Integer
    Public tPFBILD As String
    Public tPFBUNEU As Integer

    '--- clsPersNr
    Public drPN As DataRow
    Public drPNF As DataRow
    Public drPNF2 As DataRow
    Public tPNID As Long
    Public tPNMANR As String
    Public tPNSTORT As String
    Public tPNNR As String
    Public tPNAKTIV As Boolean
    Public tPNANREDE As String
    Public tPNTITEL As String
    Public tPNNACH As String
    Public tPNVOR As String
    Public tPNZUSATZ As String
    Public tPNSTRASSE As String
    Public tPNHAUSNR As String
    Public tPNPLZ As String
    Public tPNORT As String
    Public tPNLAND As String
    Public tPNTELEFON As String
    Public tPNMOBIL As String
    Public tPNEMAIL As String
    Public tPNKST As String
    Public tPNABTL As String
    Public tPNABTLTEL As String
    Public tPNABTLPOS As String
    Public tPNGEBURT As Date
    Public tPNGEBORT As String
    Public tPNGESCHLECHT As String
    Public tPNFAMSTA As String
    Public tPNNAT As String
    Public tPNBEMERKUNG As String
    Public tPNMMAZ As Double
    Public tPNARBTAG As Integer
    Public tPNURLTAGE As Double
    Public tPNURLANF As Long
    Public tPNRESTURL As Double
    Public tPNVERFURL As Double
    Public tPNEIN1 As Date
    Public tPNAUS1 As Date
    Public tPNEIN2 As Date
    Public tPNAUS2 As Date
    Public tPNEIN3 As Date
    Public tPNAUS3 As Date
    ''' <summary>
    ''' tPNZMNR is a String, while tLPZMNR is Long and tZMNR is a String, so matching the Long form
    ''' against the others needs a conversion, and CLng throws on non-numeric text.
    ''' </summary>
    Public tPNZMNR As String
    Public tPNPICPATH As String
    ''' <summary>
    ''' tPNFARBE and tPNFONT are Long, so copying them into an Integer needs CInt, with
    ''' OverflowException above 2,147,483,647.
    ''' </summary>
    Public tPNFARBE As Long
    Public tPNFONT As Long
    Public tPNAENDDAT As Date
    Public tPNAENDUSR As String
    Public tPNZKABDAT As Integer
    Public tPNZKSALDO As Integer
    Public tPNZKANF As Integer
    Public tPNZKTO As Boolean
    Public tPNWOAZ As Integer
    Public tPNZWURL As Integer
    Public tPNFLEX As Boolean
    ''' <summary>
    ''' Twelve numbered Double fields are declared one by one rather than as an array, so summing
    ''' them needs all twelve named explicitly.
    ''' </summary>
    Public tPNUEAUS01 As Double
    Public tPNUEAUS02 As Double
    Public tPNUEAUS03 As Double
    Public tPNUEAUS04 As Double
    Public tPNUEAUS05 As Double
    Public tPNUEAUS06 As Double
    Public tPNUEAUS07 As Double
    Public tPNUEAUS08 As Double
    Public tPNUEAUS09 As Double
    Public tPNUEAUS10 As Double
    Public tPNUEAUS11 As Double
    Public tPNUEAUS12 As Double

    '--- clsPrivateKopf
    Public drPK As DataRow
    Public drPKF As DataRow
    Public tPKID As Long
    Public tPKMANR As String
    Public tPKSTORT As String
    Public tPKPNNR As String
    Public tPKDATUM As Integer
    Public tPKTYP As String
    Public tPKBEMERK As String

    '--- clsProp
    ''' <summary>
    ''' The PR set has a command, adapter, table and row but no typed value fields follow it.
    ''' </summary>
    Public drPR As DataRow

    '--- clsSonprogr
    Public drSO As DataRow
    Public tSONR As String
    Public tSOBEZ As String
    Public tSOBULA As String

    '--- clsSuper
    Public drSU As DataRow
    Public drSUF As DataRow
    Public tSUNR As String  ' nr: (namen-Nummer) Nummer
    Public tSUBEZ As String ' bez: Bezeichnung
    Public tSUTRANSDAT As Date  ' TransDat:
    Public tSUDEAKTIV As Boolean

    '--- clsUrlaubsanspruch
    Public drUA As DataRow
    Public drUAF As DataRow
    Public drUAF2 As DataRow
    Public tUALFDNR As Long
    Public tUAMANR As String
    Public tUASTORT As String
    Public tUAPNNR As String
    Public tUAVONDAT As String
    ''' <summary>
    ''' The TYP and STATUS values here are Bytes, limited to 0 to 255, while the dates beside them
    ''' are Strings, so date comparisons on these fields work on text order.
    ''' </summary>
    Public tUAVONTYP As Byte
    Public tUABISDAT As String
    Public tUABISTYP As Byte
    Public tUAURLTYP As Byte
    Public tUASTATUS As Byte
    Public tUAERFDAT As String
    Public tUABEARBDAT As String
    Public tUAGENDAT As String
    Public tUAABGELDAT As String
    Public tUALOESCH As String
    Public tUALOECHEF As String
    Public tUABEMERK As String

    '--- clsXkopf
    Public drXK As DataRow
    Public drXKF As DataRow
    Public tXKLFDNR As Long
    Public tXKBEZ As String
    Public tXKTRENN As String
    Public tXKTXLIMIT As String
    Public tXKTYPDAT As String
    Public tXKPFAD As String
    Public tXKDATEI As String
    Public tXKJAMO As Boolean
    Public tXKTAG As Boolean

    '--- clsXpos
    Public drXP As DataRow
    Public drXPF As DataRow
    Public tXPLFDNR As Long
    ''' <summary>
    ''' tXPXKLFD is Long like tXKLFDNR, so the two assign to each other without conversion; tXPPOS
    ''' is Integer.
    ''' </summary>
    Public tXPXKLFD As Long
    Public tXPPOS As Integer
    Public tXPFLDNAME As String
    Public tXPFLDTYP As String

    '--- clsZeitMod
    Public drZM As DataRow
    Public drZMF As DataRow
    Public tZMLFDNR As Long
    Public tZMMANR As String
    Public tZMSTORT As String
    Public tZMNR As String
    Public tZMBEZ As String
    Public tZMKURZ As String
    Public tZMWOCHE As Boolean
    Public tZMSCHICHT As Boolean
    Public tZMKARMIN As Integer

    '--- clsZeitModT
    Public drZT As DataRow
    Public drZTF As DataRow
    Public tZTLFDNR As Long
    ''' <summary>
    ''' tZTZMLFD is Long like tZMLFDNR, so the two assign to each other without conversion, while
    ''' tZTTAG is Integer and tZTAZ is Double.
    ''' </summary>
    Public tZTZMLFD As Long
    Public tZTTAG As Integer
    Public tZTAZ As Double
    Public tZTAANF As Integer
    Public tZTAEND As Integer
    Public tZTANF As Integer
    Public tZTEND As Integer
    Public tZTKARANF As Integer
    Public tZTKAREND As Integer
    Public tZTP1TYP As Integer
    Public tZTP1ANF As Integer
    Public tZTP1END As Integer
    Public tZTP1GES As Integer
    Public tZTP2TYP As Integer
    Public tZTP2ANF As Integer
    Public tZTP2END As Integer
    Public tZTP2GES As Integer
    Public tZTP3TYP As Integer
    Public tZTP3ANF As Integer
    Public tZTP3END As Integer
    Public tZTP3GES As Integer

    ''' <summary>
    ''' The shared initializer creates conLOC and conMES once, before any shared member is first
    ''' used or the first clsDB is created. They begin with no connection string, and Open throws
    ''' InvalidOperationException until ConnectionString is set.
    ''' </summary>
    Public Shared conLOC As New OleDbConnection
    ''' <summary>
    ''' Because both connections are shared, opening, closing or disposing one through any clsDB
    ''' object changes it for every object in the process.
    ''' </summary>
    Public Shared conMES As New OleDbConnection
End Class
