''' <summary>
''' Module1 holds application-wide public fields that any form or module can read and write,
''' alongside a generated settings class. The settings side exposes one synchronized MySettings
''' instance through My.Settings. In a Windows Forms build, the first read of Default hooks the
''' application's Shutdown event so settings are saved on exit. Two read-only, application-scoped
''' connection strings are looked up by key, falling back to their attribute defaults.
''' </summary>
Module Module1

    Public strSrc, str, Sname, Lwriter, Mcomposer, TEST_St1, OKey As String
    Public k_code, t_code, on_key, BN, RFCT, RECT, OIT, LTPK As String
    Public SData, RData, BMBLine, Rst1, Rst2, Rst3, LPath As String
    Public RTempo1, C_Bar1, C_Beat, TS_Bts, TS_Brs As Integer
    ''' <summary>
    ''' Visual Basic array bounds are inclusive, so this has 851 elements, indices 0 to 850, and any
    ''' index above 850 throws IndexOutOfRangeException.
    ''' </summary>
    Public BarMaxBeat(850) As Integer
    Public BeatsofBar, BarMax, BeatSum, CS_ColN, FMM, LCN, DCN, IPCN1, DPCN1, SCN1, SCN2, BPL, MaxMax As Integer
    Public OKB, IBMB, ALMT, INDT, WFLG, TBCN1, FLG1, FLG2, FLG3, FLG4, FLG5, FLG6, FLG7, FLG8, M1 As Integer
    Public TD, FBLBK As Boolean
    Public DGV1 As DataGridView
    Public TextBoxColumn As New DataGridViewTextBoxColumn
    Public ChordSheetCreation As Object, Result As DialogResult
    ''' <summary>
    ''' A single instance is created with the module, so every caller reaches the same form object
    ''' rather than a fresh one.
    ''' </summary>
    Public newForm As New 譜面確認と移調
    ''' <summary>
    ''' Data1 is a two-dimensional array of 2501 by 7 strings; FLGP1 is a plain String, because the
    ''' bounds apply only to Data1.
    ''' </summary>
    Public Data1(2500, 6), FLGP1 As String
    ''' <summary>
    ''' This gives 9 rows by 4 columns, indices 0 to 8 and 0 to 3.
    ''' </summary>
    Public BTFC(8, 3) As String, C2FG As Integer
    Public MBSet As Integer
    Public F_data As Integer
End Module
Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        ''' <summary>
        ''' Synchronized wraps the one shared instance so concurrent property reads and writes go
        ''' through a lock.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        ' Saving happens only when the project's save-on-exit option is on; otherwise changed user
        ' settings are lost at shutdown.
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               ' Double-checked locking: the outer test skips the lock on most reads, and the
               ' inner test stops two threads from both adding the handler, which would run the
               ' save twice at shutdown.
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
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=|DataDirectory|\Database1.accdb")>  _
        Public ReadOnly Property Database1ConnectionString() As String
            Get
                ' The indexer returns Object by key, taken from the configuration file or else the
                ' DefaultSettingValue above, so it is cast to String.
                Return CType(Me("Database1ConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=|DataDirectory|\Database2.accdb")>  _
        Public ReadOnly Property Database2ConnectionString() As String
            Get
                Return CType(Me("Database2ConnectionString"),String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.WindowsApplication1.My.MySettings
            Get
                ' Going through Default means the first use of My.Settings also registers the
                ' auto-save handler.
                Return Global.WindowsApplication1.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
