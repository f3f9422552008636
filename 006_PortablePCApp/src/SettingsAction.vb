''' <summary>
''' UserChange is zero, so an unset action reads as a user change. Values are explicit, so
''' reordering members keeps their numbers.
''' </summary>
Public Enum SettingsAction

    ' Enumerations
    ' Note - it doesn't work quite like what you might think.  let's say you adjust a rotary knob...in the settingChange Event Handler, the new value is placed in the Setting, and an Action=UserChange is created.  This causes (and it appears 
    'ProcessSetting to be called twice, but it's actually three times).  On the first iteration it calls the Prep in the settings Object, then the Post.  When Post is called, it sends the message.  The case "Usersettings" block determines the SettingsState is 
    'MessageAddedtoQueue, therefore calls OutParameter_ProcessSetting which handles the TX_Queue.  That function calls back to ProcessSetting, which reinvokes the switch, case "Usersettings", only this time the sState is WaitingForDSP.  This entry exists 
    'just to allow the program to ignore the extra call to the case "Usersettings".  Once the OutParameter_processsetting ends, it goes back to the case Usersettings, note it processes the SettingChange Event Handler, but doesn't make the third pass to the 
    ' settingsobject to resetting it's status to unselected.
    UserChange = 0
    WaitingForDSP = 1
    ''' <summary>
    ''' Shares the value two with SettingState.FILEChanged.
    ''' </summary>
    FILEChanged = 2

End Enum
