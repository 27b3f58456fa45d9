Partial Class frmMainMenu
    Inherits System.Windows.Forms.Form

    Friend WithEvents m_emp_vacant As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_emp_employee As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_emp_retire As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_emp_sp1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents m_emp_dept As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_emp_pos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_emp_compact As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_emp_dorm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_emp_bonus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_emp_sp2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents m_emp_empbrow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_emp_expriedate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_emp_sp3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents m_emp_emprpt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_emp_retirerpt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_emp_sp4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents m_emp_empsummary As System.Windows.Forms.ToolStripMenuItem

    '更改为IC卡时要修改
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    'end
    '打卡机接口
    Friend WithEvents m_card As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_card_IcId As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_card_sp1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents m_card_DefaultTime As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_card_ArrangeTime As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_card_Collect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_card_sp2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents m_card_CardData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_card_sp3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents m_card_OriginCard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_card_UnNormalCard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_card_sp4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents m_card_OriginCardRpt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_card_CardCntRpt As System.Windows.Forms.ToolStripMenuItem
    '打卡机接口End

    Friend WithEvents m_chk As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_salary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_chk_createchk As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_chk_sp1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents m_chk_checkin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_chk_Approve As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_chk_sp2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents m_chk_checkinbrow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_chk_sp3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents m_chk_chkrpt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_chk_sp4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents m_chk_checkinsummary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents picStore_Wrh As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents picStore_Client As System.Windows.Forms.PictureBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents picStore_Inventory As System.Windows.Forms.PictureBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
End Class
