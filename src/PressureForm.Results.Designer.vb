Partial Class PressureForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents DeletePointToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Reset As System.Windows.Forms.Button
    Friend WithEvents resultSubPnl As System.Windows.Forms.Panel
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TBmemoryLbl As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents targPnl2 As System.Windows.Forms.Panel
    Friend WithEvents ResPanel As System.Windows.Forms.Panel
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents linklbl As System.Windows.Forms.LinkLabel
    Friend WithEvents hideObs As System.Windows.Forms.CheckBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents HelpToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomUnitsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeadWeightTesterDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomUnitsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblWarningSign2 As System.Windows.Forms.Label
    Friend WithEvents lblWarningSign1 As System.Windows.Forms.Label
    Friend WithEvents cboGaugeIndicator As System.Windows.Forms.ComboBox
    Friend WithEvents txtOffNominalTolerance As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Public WithEvents cboOnOffNominal As System.Windows.Forms.ComboBox
    Friend WithEvents uncHlpBtn As System.Windows.Forms.Button
    Friend WithEvents unitsHlpBtn As System.Windows.Forms.Button
    Friend WithEvents TBhlpBtn As System.Windows.Forms.Button
    Friend WithEvents LoadDemoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
