Partial Class ScreenForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents cbtn_RTDA_LO_GRAB As CButtonLib.CButton
    Friend WithEvents cbtn_RTDB_HI_GRAB As CButtonLib.CButton
    Friend WithEvents cbtn_RTDI_GRAB As CButtonLib.CButton
    Friend WithEvents lbl_CAL_RTDB_hi As System.Windows.Forms.Label
    Friend WithEvents lbl_CAL_RTDA_lo As System.Windows.Forms.Label
    Friend WithEvents lbl_CAL_RTDA_hi As System.Windows.Forms.Label
    Friend WithEvents lbl_CAL_RTDB_lo As System.Windows.Forms.Label
    Friend WithEvents cbtn_DOP_GRAB_GPM As CButtonLib.CButton
    Friend WithEvents cbtn_DTTSU_GRAB_GPM As CButtonLib.CButton
    Friend WithEvents cbtn_DTTN_GRAB_GPM As CButtonLib.CButton
    Friend WithEvents tnud_CAL_DOP_GPM As TouchControlUpDown
    Friend WithEvents tnud_CAL_DTTSU_GPM As TouchControlUpDown
    Friend WithEvents tnud_CAL_DTTN_GPM As TouchControlUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tnud_CAL_DTTL_GPM As TouchControlUpDown
    Friend WithEvents cbtn_DTTL_GRAB_GPM As CButtonLib.CButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents tnud_CAL_RTDB_HI As TouchControlUpDown
    Friend WithEvents tnud_CAL_RTDB_LO As TouchControlUpDown
    Friend WithEvents tnud_CAL_RTDA_HI As TouchControlUpDown
    Friend WithEvents tnud_CAL_RTDA_LO As TouchControlUpDown
    Friend WithEvents tnud_CAL_RTD_IOUT As TouchControlUpDown
    Friend WithEvents cbtn_Poke_Null As CButtonLib.CButton
    Friend WithEvents System_SiteManager_VerifyDeleteSite As TouchCheck
    Friend WithEvents System_SiteManager_VerifyDeleteAll As TouchCheck
    Friend WithEvents System_SiteManager_DeleteAllSites As CButtonLib.CButton
    Friend WithEvents System_SiteManager_CopyToFlashAllSites As CButtonLib.CButton
    Friend WithEvents System_SiteManager_RestoreALLFromUSB As CButtonLib.CButton
    Friend WithEvents cbtn_Cal_ReloadTables As CButtonLib.CButton
    Friend WithEvents cbtn_ResetCalValues As CButtonLib.CButton
End Class
