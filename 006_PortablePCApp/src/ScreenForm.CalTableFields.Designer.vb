Partial Class ScreenForm
    Inherits System.Windows.Forms.Form

    Public WithEvents SideControl_Left As SideControl
    Public WithEvents tlpanel_CAL As System.Windows.Forms.TableLayoutPanel
    Public WithEvents tnud_DOP_Master_GPM As TouchControlUpDown
    Public WithEvents tnud_DTTSU_Master_GPM As TouchControlUpDown
    Public WithEvents tnud_DTTN_Master_GPM As TouchControlUpDown
    Public WithEvents tnud_DTTL_Master_GPM As TouchControlUpDown
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cbtn_StoreCalTableUSB As CButtonLib.CButton
    Friend WithEvents tnud_CAL_SerialNumber As TouchControlUpDown
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents cbtn_Cal_FactoryTable As CButtonLib.CButton
    Friend WithEvents System_SiteManager_VerifyDeleteSiteLogs As TouchCheck
    Friend WithEvents System_SiteManager_DeleteSiteLogs As CButtonLib.CButton
    Friend WithEvents System_SiteManager_VerifyDeleteAllLogs As TouchCheck
    Friend WithEvents System_SiteManager_DeleteAllLogs As CButtonLib.CButton
    Friend WithEvents tchk_Displays_Graph_UnlockDelete As TouchCheck
    Friend WithEvents cbtn_Displays_Graph_Delete As CButtonLib.CButton
    Friend WithEvents cbtn_Poke_Offset As CButtonLib.CButton
    Friend WithEvents tnud_TT_Offset As TouchControlUpDown
    Friend WithEvents tchk_Sites_UnlockLoadDefaults As TouchCheck
    Friend WithEvents cbtnLoadDefaults As CButtonLib.CButton
    Friend WithEvents cbtnCreateNewSiteDefault As CButtonLib.CButton
    Friend WithEvents tnud_CAL_420_20 As TouchControlUpDown
    Friend WithEvents tnud_CAL_CalVer As TouchControlUpDown
    Friend WithEvents tnud_CAL_420_4 As TouchControlUpDown
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cbtn_420_HI_GRAB As CButtonLib.CButton
    Friend WithEvents lbl_CAL_420_hi As System.Windows.Forms.Label
    Friend WithEvents lbl_CAL_420_lo As System.Windows.Forms.Label
    Friend WithEvents cbtn_420_LO_GRAB As CButtonLib.CButton
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cbtn_Cal_Date As CButtonLib.CButton
    Friend WithEvents tcmbo_Out_ScaleData As TouchCombo
    Friend WithEvents IO_TabPage2_ScaleOutput As System.Windows.Forms.TabPage
    Friend WithEvents ShapeContainer21 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape70 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape71 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape72 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
