Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "17.0.0.0"),
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

        Public Shared ReadOnly Property [Default]() As MySettings
            Get

#If _MyType = "WindowsForms" Then
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>
        Public Property frm30120_PEP_Woche_Druck_Position() As Global.System.Drawing.Point
            Get
                Return CType(Me("frm30120_PEP_Woche_Druck_Position"), Global.System.Drawing.Point)
            End Get
            Set
                Me("frm30120_PEP_Woche_Druck_Position") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>
        Public Property frm30120_PEP_Woche_Druck_Size() As Global.System.Drawing.Size
            Get
                Return CType(Me("frm30120_PEP_Woche_Druck_Size"), Global.System.Drawing.Size)
            End Get
            Set
                Me("frm30120_PEP_Woche_Druck_Size") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>
        Public Property frm30200_PEP_Stempeluhr_Position() As Global.System.Drawing.Point
            Get
                Return CType(Me("frm30200_PEP_Stempeluhr_Position"), Global.System.Drawing.Point)
            End Get
            Set
                Me("frm30200_PEP_Stempeluhr_Position") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>
        Public Property frm30200_PEP_Stempeluhr_Size() As Global.System.Drawing.Size
            Get
                Return CType(Me("frm30200_PEP_Stempeluhr_Size"), Global.System.Drawing.Size)
            End Get
            Set
                Me("frm30200_PEP_Stempeluhr_Size") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>
        Public Property frm40110_Personallisten_Position() As Global.System.Drawing.Point
            Get
                Return CType(Me("frm40110_Personallisten_Position"), Global.System.Drawing.Point)
            End Get
            Set
                Me("frm40110_Personallisten_Position") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>
        Public Property frm40110_Personallisten_Size() As Global.System.Drawing.Size
            Get
                Return CType(Me("frm40110_Personallisten_Size"), Global.System.Drawing.Size)
            End Get
            Set
                Me("frm40110_Personallisten_Size") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>
        Public Property frm40150_AnwesenheitsListe_Size() As Global.System.Drawing.Size
            Get
                Return CType(Me("frm40150_AnwesenheitsListe_Size"), Global.System.Drawing.Size)
            End Get
            Set
                Me("frm40150_AnwesenheitsListe_Size") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>
        Public Property frm40400_Monatsabschluss_Position() As Global.System.Drawing.Point
            Get
                Return CType(Me("frm40400_Monatsabschluss_Position"), Global.System.Drawing.Point)
            End Get
            Set
                Me("frm40400_Monatsabschluss_Position") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>
        Public Property frm40400_Monatsabschluss_Size() As Global.System.Drawing.Size
            Get
                Return CType(Me("frm40400_Monatsabschluss_Size"), Global.System.Drawing.Size)
            End Get
            Set
                Me("frm40400_Monatsabschluss_Size") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>
        Public Property frm40500_Auftragszeiten_Position() As Global.System.Drawing.Point
            Get
                Return CType(Me("frm40500_Auftragszeiten_Position"), Global.System.Drawing.Point)
            End Get
            Set
                Me("frm40500_Auftragszeiten_Position") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>
        Public Property frm40500_Auftragszeiten_Size() As Global.System.Drawing.Size
            Get
                Return CType(Me("frm40500_Auftragszeiten_Size"), Global.System.Drawing.Size)
            End Get
            Set
                Me("frm40500_Auftragszeiten_Size") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>
        Public Property frm90100_Hilfe_Position() As Global.System.Drawing.Point
            Get
                Return CType(Me("frm90100_Hilfe_Position"), Global.System.Drawing.Point)
            End Get
            Set
                Me("frm90100_Hilfe_Position") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>
        Public Property frm90100_Hilfe_Size() As Global.System.Drawing.Size
            Get
                Return CType(Me("frm90100_Hilfe_Size"), Global.System.Drawing.Size)
            End Get
            Set
                Me("frm90100_Hilfe_Size") = Value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.QSTIME10.My.MySettings
            Get
                Return Global.QSTIME10.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
