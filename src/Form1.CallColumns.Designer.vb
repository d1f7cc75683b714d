Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents dgv_sipproxyserver As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvFE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_far_mute As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvIO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvStart As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvDuration As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvSpeed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvQ931 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_TimeInLastCall As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_totalTimeInCalls As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_uptime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_Call_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_xrate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_pktloss As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_ppktloss As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_vp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_cp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_ap As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_vf As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_ar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_apl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_aj As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_vr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_vru As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_vfr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_vpl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_vj As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_vfe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_cr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_cru As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_cfr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_cpl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_ctf As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_ctp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_dc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_zsid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_ccaps As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_AutoAnswerP2P As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_AutoAnswerMP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgv_Call As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
