Partial Class TKeyBoardKeys
  Inherits System.Windows.Forms.UserControl

  Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents cbtn_equals As CButtonLib.CButton
  Friend WithEvents cbtn_dash As CButtonLib.CButton
  Friend WithEvents cbtn_0 As CButtonLib.CButton
  Friend WithEvents cbtn_9 As CButtonLib.CButton
  Friend WithEvents cbtn_8 As CButtonLib.CButton
  Friend WithEvents cbtn_7 As CButtonLib.CButton
  Friend WithEvents cbtn_6 As CButtonLib.CButton
  Friend WithEvents cbtn_5 As CButtonLib.CButton
  Friend WithEvents cbtn_4 As CButtonLib.CButton
  Friend WithEvents cbtn_2 As CButtonLib.CButton
  Friend WithEvents cbtn_1 As CButtonLib.CButton
  Friend WithEvents cbtn_tick As CButtonLib.CButton
  Friend WithEvents cbtn_3 As CButtonLib.CButton
  Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents cbtn_R As CButtonLib.CButton
  Friend WithEvents cbtn_W As CButtonLib.CButton
  Friend WithEvents cbtn_Q As CButtonLib.CButton
  Friend WithEvents cbtn_backslash As CButtonLib.CButton
  Friend WithEvents cbtn_bracket_closed As CButtonLib.CButton
  Friend WithEvents cbtn_bracket_open As CButtonLib.CButton
  Friend WithEvents cbtn_P As CButtonLib.CButton
  Friend WithEvents cbtn_O As CButtonLib.CButton
  Friend WithEvents cbtn_I As CButtonLib.CButton
  Friend WithEvents cbtn_U As CButtonLib.CButton
  Friend WithEvents cbtn_Y As CButtonLib.CButton
  Friend WithEvents cbtn_T As CButtonLib.CButton
  Friend WithEvents cbtn_E As CButtonLib.CButton
  Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents cbtn_F As CButtonLib.CButton
  Friend WithEvents cbtn_S As CButtonLib.CButton
  Friend WithEvents cbtn_A As CButtonLib.CButton
  Friend WithEvents cbtn_Enter As CButtonLib.CButton
  Friend WithEvents cbtn_quote As CButtonLib.CButton
  Friend WithEvents cbtn_scolon As CButtonLib.CButton
  Friend WithEvents cbtn_L As CButtonLib.CButton
  Friend WithEvents cbtn_K As CButtonLib.CButton
  Friend WithEvents cbtn_J As CButtonLib.CButton
  Friend WithEvents cbtn_H As CButtonLib.CButton
  Friend WithEvents cbtn_G As CButtonLib.CButton
  Friend WithEvents cbtn_D As CButtonLib.CButton
  Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents cbtn_C As CButtonLib.CButton
  Friend WithEvents cbtn_Z As CButtonLib.CButton
End Class
