Partial Class FRM_Reports
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label_Titel As System.Windows.Forms.Label
    Friend WithEvents PictureBox_Back As System.Windows.Forms.PictureBox
    Friend WithEvents Panel_back As System.Windows.Forms.Panel
    Friend WithEvents ButtonDC As System.Windows.Forms.Button
    Friend WithEvents ButtonBattery As System.Windows.Forms.Button
    Friend WithEvents ButtonGoe As System.Windows.Forms.Button
    Friend WithEvents ButtonSmartmeter As System.Windows.Forms.Button
    Friend WithEvents ButtonStrings As System.Windows.Forms.Button
    Friend WithEvents PanelControl As System.Windows.Forms.Panel
    Friend WithEvents Label_Title As System.Windows.Forms.Label
    Friend WithEvents Label_Date As System.Windows.Forms.Label
    Friend WithEvents ButtonArchive As System.Windows.Forms.Button
    Friend WithEvents ButtonToday As System.Windows.Forms.Button
    Friend WithEvents ButtonLinks As System.Windows.Forms.Button
    Friend WithEvents ButtonRechts As System.Windows.Forms.Button
    Friend WithEvents CheckBoxZOOM As System.Windows.Forms.CheckBox
    Friend WithEvents Panel_Kalender As System.Windows.Forms.Panel
    Friend WithEvents PfeilDayDown As System.Windows.Forms.Button
    Friend WithEvents PfeilDayUp As System.Windows.Forms.Button
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents Label_Year As System.Windows.Forms.Label
    Friend WithEvents PfeilYearDown As System.Windows.Forms.Button
    Friend WithEvents PfeilYearUp As System.Windows.Forms.Button
    Friend WithEvents Label_Month As System.Windows.Forms.Label
    Friend WithEvents PfeilMonthDown As System.Windows.Forms.Button
    Friend WithEvents PfeilMonthUp As System.Windows.Forms.Button
    Friend WithEvents LabelYear As System.Windows.Forms.Label
    Friend WithEvents LabelMonth As System.Windows.Forms.Label
    Friend WithEvents LabelDay As System.Windows.Forms.Label
    Friend WithEvents Label_Day As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip_Screenshots As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SendScreenshotToXxxyourmailcomToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel_Strings As System.Windows.Forms.Panel
    Friend WithEvents ButtonString3_8 As System.Windows.Forms.Button
    Friend WithEvents ButtonString3_7 As System.Windows.Forms.Button
    Friend WithEvents ButtonString3_6 As System.Windows.Forms.Button
    Friend WithEvents ButtonString3_5 As System.Windows.Forms.Button
    Friend WithEvents ButtonString3_4 As System.Windows.Forms.Button
    Friend WithEvents ButtonString3_3 As System.Windows.Forms.Button
    Friend WithEvents ButtonString3_2 As System.Windows.Forms.Button
    Friend WithEvents ButtonString3_1 As System.Windows.Forms.Button
End Class
