<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PressureForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a new instance to one
    ''' of these fields moves those handlers to the new object. Friend scope lets any code in the
    ''' same assembly read or replace the controls directly.
    ''' </summary>
    Friend WithEvents pnlPiston As System.Windows.Forms.Panel
    Friend WithEvents cboModelRange As System.Windows.Forms.ComboBox
    Friend WithEvents pnlEnvironment As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboWeightSet As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' One ToolTip component can serve any number of controls, with each control's text set
    ''' separately through SetToolTip.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnAddDeletePiston As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtHead As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtTemperature As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblDegC As System.Windows.Forms.Label
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalculationDescriptionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WeightsPanel As System.Windows.Forms.Panel
    Friend WithEvents pnlPressure As System.Windows.Forms.Panel
    Friend WithEvents lblUnits As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblWarning1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents HeadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TemperatureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblUnc As System.Windows.Forms.Label
    Friend WithEvents pnlResult As System.Windows.Forms.Panel
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    ''' <summary>
    ''' An ImageList hands out images by integer index or by key, so code that uses indexes depends
    ''' on the order in which the images were added.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lblWarning2 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GravityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents welcomeText As System.Windows.Forms.RichTextBox
    Friend WithEvents rapidChk As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents QuitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreferencesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dgWSTxt As System.Windows.Forms.Label
    Friend WithEvents dgTesterTxt As System.Windows.Forms.Label
    Friend WithEvents ManagePistonsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyTestPointToClipboardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuickStartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgressiveStartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestPointToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HeadingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button7 As System.Windows.Forms.Button
    ''' <summary>
    ''' This combo box sits inside the menu strip rather than on the form surface, so it raises its
    ''' own events like any other ToolStripItem.
    ''' </summary>
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents DeadWeightTestersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PnuematicToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HydraulicToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' DWTlist is a Visual Basic Collection, which indexes from 1 rather than 0. It stays Nothing
    ''' until something assigns it, so using it before then throws a NullReferenceException.
    ''' </summary>
    Public DWTlist As Collection
    ''' <summary>
    ''' These public Doubles start at 0.0, and any code holding the form can overwrite them. The
    ''' declarations do not tie each value to its matching field with the U suffix.
    ''' </summary>
    Public startGrav As Double
    Public startTemp As Double
    Public startHead As Double
    Public startGravU As Double
    Public startTempU As Double
    Public startHeadU As Double
    ''' <summary>
    ''' standardData is an XDocument from System.Xml.Linq and stays Nothing until a document is
    ''' loaded or built and assigned here.
    ''' </summary>
    Public standardData As XDocument
#Region "Control Arrays"
    ''' <summary>
    ''' These arrays are declared without bounds, so they start as Nothing. They must be assigned or
    ''' sized with ReDim before any indexing, and reading their Length before that throws. Visual
    ''' Basic arrays are zero-based, and ReDim discards the existing contents unless Preserve is
    ''' used.
    ''' </summary>
    Private WeightLeft() As WeightBox
    Private WeightRight() As WeightBox
    Private WeightLip() As WeightBox
    ''' <summary>
    ''' These Label arrays follow the same rule: they are Nothing until they are sized or assigned.
    ''' </summary>
    Private LongNomP() As Label
    Private LongID() As Label
    ''' <summary>
    ''' Assigning a Label to one of these fields does not add it to the form's Controls collection,
    ''' so it is not displayed until it is added there.
    ''' </summary>
    Private lblNomUnits As Label
    Private lbl As Label
    Private lblPistSN As Label
    Private lblID As Label
    ''' <summary>
    ''' Long is a 64-bit signed integer in Visual Basic .NET.
    ''' </summary>
    Private LeftHandles() As Long
    Private RightHandles() As Long
    Private lblTrimHandle As Long
    ''' <summary>
    ''' This Integer defaults to 0, which is a valid index, so a value that was never set looks the
    ''' same as a real choice of the first entry.
    ''' </summary>
    Private lblNomUnitsIndex As Integer
#End Region

End Class
