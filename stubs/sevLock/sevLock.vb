' Stand-in for the licence library sevSoft.sevLock (sevLock.dll by sevSoft), which cannot be had.
' ReadKeyFile refuses every key file (returns False and sets ErrCode), UserData gives "", and DaysUsed
' counts the real days since the first use on this machine, kept in a file of its own under the user's
' application-data folder (Mono: $XDG_CONFIG_HOME or ~/.config). There is no key file and no way around it.
Namespace Global.sevSoft

    Public Class sevLock

        ' Every user mode name the programs use (QSTIME10, QSTREG10, QSTSTR10, QTMSYS10).
        Public Enum sevLockUserMode
            [ReadOnly]
            umLicense
            lckUserModeBackend
            sevAPPLICATION
        End Enum

        ' Every user data name the programs use; all of them give "".
        Public Enum sevLockUserData
            UserData1
            UserData2
            UserData3
            UserData4
            UserData5
            UserData6
            UserData7
            UserData8
            UserData9
            UserData10
            udUserData1
            udUserData2
            udUserData3
            udUserData4
            udUserData5
            udUserData6
            udOwner
            udDistributor
            udSerial
            lckUserData0
            lckUserData1
            lckUserData2
            lckUserData3
            lckUserData4
            lckUserData5
            lckUserData6
            lckUserData7
            lckUserData8
            lckUserData9
            sevUserData7
            sevUserData8
            sevUserData9
        End Enum

        Public Enum sevLockErrCode
            errNone = 0
            errKeyFileRefused = 1
        End Enum

        Public Property UserMode As sevLockUserMode
        Public Property AppId As String
        Public Property Expired As Boolean
        Public Property ErrCode As sevLockErrCode = sevLockErrCode.errNone

        ' The key handed over by the caller is not used: no key file is ever accepted.
        Public Sub New(ByVal strKEY As String)
        End Sub

        ' Refuses every key file; strPATH may be Nothing.
        Public Function ReadKeyFile(ByVal strPATH As String, ByVal bolFLAG As Boolean) As Boolean
            ErrCode = sevLockErrCode.errKeyFileRefused
            Return False
        End Function

        Public Function UserData(ByVal enmDATA As sevLockUserData) As String
            Return ""
        End Function

        ' Days since the first use on this machine; the first call writes today's date.
        Public ReadOnly Property DaysUsed As Integer
            Get
                Dim strDIR As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "sevLock")
                Dim strFILE As String = Path.Combine(strDIR, "FirstUse.txt")
                Dim datFIRST As Date
                If Not File.Exists(strFILE) OrElse Not Date.TryParseExact(File.ReadAllText(strFILE).Trim, "yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, datFIRST) Then
                    Directory.CreateDirectory(strDIR)
                    datFIRST = Today
                    File.WriteAllText(strFILE, datFIRST.ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture))
                End If
                Return CInt((Today - datFIRST).TotalDays)
            End Get
        End Property

    End Class

    ' Type of the field "WithEvents oFTP As FTPClient" in QSTREG10; no member of it is used.
    Public Class FTPClient
    End Class

End Namespace

' Namespaces that the programs import but use nothing from (sevSoft.Events: QSTREG10; sev.Lock: QSTSTR10, QSTIME10;
' the others: QSTIME10). A namespace needs a type in it to exist.
Namespace Global.sevSoft.Events
    Friend Module modPLACEHOLDER
    End Module
End Namespace

Namespace Global.sev.Lock
    Friend Module modPLACEHOLDER
    End Module
End Namespace

Namespace Global.sev.Events
    Friend Module modPLACEHOLDER
    End Module
End Namespace

Namespace Global.sev.Mail
    Friend Module modPLACEHOLDER
    End Module
End Namespace

Namespace Global.sev.Files.Conversions
    Friend Module modPLACEHOLDER
    End Module
End Namespace

Namespace Global.sev.Util.CryptoUtil
    Friend Module modPLACEHOLDER
    End Module
End Namespace
