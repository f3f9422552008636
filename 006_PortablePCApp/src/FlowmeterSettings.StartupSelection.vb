' Keeps the startup settings choice as marker files in the D:\Flowmeter\state folder, where one of
' three empty .inf files stands for factory defaults, the wizard or the last flow total units.
' FindDoRememberStartupSelection reads the markers at startup, settles conflicts by a fixed
' precedence and deletes the other markers. DoRememberStartupSelection_Change writes a new choice
' through the shared ChangeINFFile helper. Both keep mRememberStartupSelection in step with the
' files. If the folder is absent, nothing is read or written and the choice falls back to factory
' defaults.
Imports System.IO

Partial Public Class FlowmeterSettings

#Region "   RememberStartupSelection"

    ''' <summary>
    ''' Returns the remembered choice and caches it in mRememberStartupSelection. Markers are
    ''' checked in the order defaults, wizard, last flow. For example, if both the defaults and
    ''' wizard files exist, defaults wins and the wizard and last flow files are deleted, so only
    ''' one marker is left.
    ''' </summary>
    Public Function FindDoRememberStartupSelection() As Settings_Reload
        Dim vDoRememberStartupSelection As Settings_Reload = Settings_Reload.Use_No_Site_Factory_Defaults
        Dim vDoRememberStartupSelection_INF As New DirectoryInfo("D:\Flowmeter\state")

        ' Without the state folder, the initial factory defaults value is kept and no file is
        ' touched.
        If (vDoRememberStartupSelection_INF.Exists = True) Then
            Dim vRememberSetupCfgFileName_defaults As New FileInfo(IO.Path.Combine(vDoRememberStartupSelection_INF.FullName, "rememberstartup_defaults.inf"))
            Dim vRememberSetupCfgFileName_wizard As New FileInfo(IO.Path.Combine(vDoRememberStartupSelection_INF.FullName, "rememberstartup_wizard.inf"))
            Dim vREMEMBER_FLOWTOTALUNITS_CFGFileStateFileName As New FileInfo(IO.Path.Combine(vDoRememberStartupSelection_INF.FullName, "rememberstartup_lastflow.inf"))

            If vRememberSetupCfgFileName_defaults.Exists = True Then
                vDoRememberStartupSelection = Settings_Reload.Use_No_Site_Factory_Defaults
                If vRememberSetupCfgFileName_wizard.Exists = True Then
                    vRememberSetupCfgFileName_wizard.Delete()
                End If
                If vREMEMBER_FLOWTOTALUNITS_CFGFileStateFileName.Exists = True Then
                    vREMEMBER_FLOWTOTALUNITS_CFGFileStateFileName.Delete()
                End If
            ElseIf vRememberSetupCfgFileName_wizard.Exists = True Then
                vDoRememberStartupSelection = Settings_Reload.Use_Wizard
                If vRememberSetupCfgFileName_defaults.Exists = True Then
                    vRememberSetupCfgFileName_defaults.Delete()
                End If
                If vREMEMBER_FLOWTOTALUNITS_CFGFileStateFileName.Exists = True Then
                    vREMEMBER_FLOWTOTALUNITS_CFGFileStateFileName.Delete()
                End If
            ElseIf vREMEMBER_FLOWTOTALUNITS_CFGFileStateFileName.Exists = True Then
                vDoRememberStartupSelection = Settings_Reload.Use_No_Site_Last_FlowTotalUnits
                If vRememberSetupCfgFileName_defaults.Exists = True Then
                    vRememberSetupCfgFileName_defaults.Delete()
                End If
                If vRememberSetupCfgFileName_wizard.Exists = True Then
                    vRememberSetupCfgFileName_wizard.Delete()
                End If
            Else
                vDoRememberStartupSelection = Settings_Reload.Use_No_Site_Factory_Defaults
                ' With no marker at all, the defaults marker is created so the next start finds a
                ' choice. The stream is disposed at once so the empty file is not left open.
                Dim output As FileStream = vRememberSetupCfgFileName_defaults.Create
                output.Dispose()
            End If
        End If
        mRememberStartupSelection = vDoRememberStartupSelection
        Return vDoRememberStartupSelection
    End Function

    ''' <summary>
    ''' Shared so the marker files can be rewritten without an instance; it does not update
    ''' mRememberStartupSelection. For the chosen value it deletes the other two markers before
    ''' creating its own, so a later FindDoRememberStartupSelection returns the same value.
    ''' </summary>
    Public Shared Sub DoRememberStartupSelection_ChangeINFFile(ByVal pDoRememberStartupSelection As Settings_Reload)
        Dim vRememberStartupSelectionStateFolder As New DirectoryInfo("D:\Flowmeter\state")

        If vRememberStartupSelectionStateFolder.Exists = True Then
            Dim oRemove_rememberstartup_Defaults As New FileInfo(IO.Path.Combine(vRememberStartupSelectionStateFolder.FullName, "rememberstartup_defaults.inf"))
            Dim oRemove_rememberstartup_Wizard As New FileInfo(IO.Path.Combine(vRememberStartupSelectionStateFolder.FullName, "rememberstartup_wizard.inf"))
            Dim oCreate_REMEMBER_FLOWTOTALUNITS_CFGFileState As New FileInfo(IO.Path.Combine(vRememberStartupSelectionStateFolder.FullName, "rememberstartup_lastflow.inf"))

            If pDoRememberStartupSelection = Settings_Reload.Use_No_Site_Last_FlowTotalUnits Then
                If oRemove_rememberstartup_Wizard.Exists = True Then
                    oRemove_rememberstartup_Wizard.Delete()
                End If
                If oRemove_rememberstartup_Defaults.Exists = True Then
                    oRemove_rememberstartup_Defaults.Delete()
                End If
                If oCreate_REMEMBER_FLOWTOTALUNITS_CFGFileState.Exists = False Then
                    Dim output As FileStream = oCreate_REMEMBER_FLOWTOTALUNITS_CFGFileState.Create
                    output.Dispose()
                End If
            ElseIf pDoRememberStartupSelection = Settings_Reload.Use_Wizard Then
                If oRemove_rememberstartup_Defaults.Exists = True Then
                    oRemove_rememberstartup_Defaults.Delete()
                End If
                If oCreate_REMEMBER_FLOWTOTALUNITS_CFGFileState.Exists = True Then
                    oCreate_REMEMBER_FLOWTOTALUNITS_CFGFileState.Delete()
                End If
                If oRemove_rememberstartup_Wizard.Exists = False Then
                    Dim output As FileStream = oRemove_rememberstartup_Wizard.Create
                    output.Dispose()
                End If
            Else
                ' Any value other than last flow or wizard, factory defaults included, is stored
                ' as the defaults marker.
                If oRemove_rememberstartup_Wizard.Exists = True Then
                    oRemove_rememberstartup_Wizard.Delete()
                End If
                If oCreate_REMEMBER_FLOWTOTALUNITS_CFGFileState.Exists = True Then
                    oCreate_REMEMBER_FLOWTOTALUNITS_CFGFileState.Delete()
                End If
                If oRemove_rememberstartup_Defaults.Exists = False Then
                    Dim output As FileStream = oRemove_rememberstartup_Defaults.Create
                    output.Dispose()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes the marker files first and then updates the cached choice, so the cached value
    ''' matches what the next startup will read.
    ''' </summary>
    Public Sub DoRememberStartupSelection_Change(ByVal pDoRememberStartupSelection As Settings_Reload)
        DoRememberStartupSelection_ChangeINFFile(pDoRememberStartupSelection)

        mRememberStartupSelection = pDoRememberStartupSelection
    End Sub

#End Region

    Public Sub SetStatusBar_SiteName()


    End Sub

End Class
