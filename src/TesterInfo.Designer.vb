<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TesterInfo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TesterInfo))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Model = New System.Windows.Forms.Label
        Me.CertDate = New System.Windows.Forms.Label
        Me.Cert = New System.Windows.Forms.Label
        Me.Fluid = New System.Windows.Forms.Label
        Me.TesterSN = New System.Windows.Forms.Label
        Me.Manu = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.tick = New System.Windows.Forms.PictureBox
        Me.cross = New System.Windows.Forms.PictureBox
        Me.percSymbol = New System.Windows.Forms.Label
        Me.driftUpDown = New System.Windows.Forms.NumericUpDown
        Me.drifttxt = New System.Windows.Forms.LinkLabel
        Me.Label22 = New System.Windows.Forms.Label
        Me.pmassLbl = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Uncert = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Mtarr = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.PistModel = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.PistSN = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.DistCoeff = New System.Windows.Forms.Label
        Me.DesignGrav = New System.Windows.Forms.Label
        Me.Azero = New System.Windows.Forms.Label
        Me.Tcoeff = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.RefLvl = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.WSGrid = New System.Windows.Forms.DataGridView
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.wsSNlbl = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.wsNameLbl = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.wsLbl = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.tick, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cross, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.driftUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WSGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.BackgroundImage = My.Resources.Resources.MenuBg3
        Me.OK_Button.Location = New System.Drawing.Point(810, 433)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(89, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(49, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Manufacturer:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(83, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Model:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(69, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Serial No:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(33, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Reference Level:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(43, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Design Gravity:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(54, 82)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Design Fluid:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(33, 117)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "NATA Certificate:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(39, 135)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(83, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Certificate Date:"
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.Model)
        Me.Panel1.Controls.Add(Me.CertDate)
        Me.Panel1.Controls.Add(Me.Cert)
        Me.Panel1.Controls.Add(Me.Fluid)
        Me.Panel1.Controls.Add(Me.TesterSN)
        Me.Panel1.Controls.Add(Me.Manu)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(308, 161)
        Me.Panel1.TabIndex = 2
        '
        'Model
        '
        Me.Model.AutoSize = True
        Me.Model.BackColor = System.Drawing.Color.Transparent
        Me.Model.Location = New System.Drawing.Point(128, 48)
        Me.Model.Name = "Model"
        Me.Model.Size = New System.Drawing.Size(10, 13)
        Me.Model.TabIndex = 10
        Me.Model.Text = "-"
        '
        'CertDate
        '
        Me.CertDate.AutoSize = True
        Me.CertDate.BackColor = System.Drawing.Color.Transparent
        Me.CertDate.Location = New System.Drawing.Point(128, 135)
        Me.CertDate.Name = "CertDate"
        Me.CertDate.Size = New System.Drawing.Size(10, 13)
        Me.CertDate.TabIndex = 8
        Me.CertDate.Text = "-"
        '
        'Cert
        '
        Me.Cert.AutoSize = True
        Me.Cert.BackColor = System.Drawing.Color.Transparent
        Me.Cert.Location = New System.Drawing.Point(128, 117)
        Me.Cert.Name = "Cert"
        Me.Cert.Size = New System.Drawing.Size(10, 13)
        Me.Cert.TabIndex = 7
        Me.Cert.Text = "-"
        '
        'Fluid
        '
        Me.Fluid.AutoSize = True
        Me.Fluid.BackColor = System.Drawing.Color.Transparent
        Me.Fluid.Location = New System.Drawing.Point(128, 82)
        Me.Fluid.Name = "Fluid"
        Me.Fluid.Size = New System.Drawing.Size(10, 13)
        Me.Fluid.TabIndex = 5
        Me.Fluid.Text = "-"
        '
        'TesterSN
        '
        Me.TesterSN.AutoSize = True
        Me.TesterSN.BackColor = System.Drawing.Color.Transparent
        Me.TesterSN.Location = New System.Drawing.Point(128, 65)
        Me.TesterSN.Name = "TesterSN"
        Me.TesterSN.Size = New System.Drawing.Size(10, 13)
        Me.TesterSN.TabIndex = 4
        Me.TesterSN.Text = "-"
        '
        'Manu
        '
        Me.Manu.AutoSize = True
        Me.Manu.BackColor = System.Drawing.Color.Transparent
        Me.Manu.Location = New System.Drawing.Point(128, 31)
        Me.Manu.Name = "Manu"
        Me.Manu.Size = New System.Drawing.Size(10, 13)
        Me.Manu.TabIndex = 3
        Me.Manu.Text = "-"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(81, 5)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(151, 20)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Dead Weight Tester"
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.tick)
        Me.Panel2.Controls.Add(Me.cross)
        Me.Panel2.Controls.Add(Me.percSymbol)
        Me.Panel2.Controls.Add(Me.driftUpDown)
        Me.Panel2.Controls.Add(Me.drifttxt)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.pmassLbl)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.Uncert)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Mtarr)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.PistModel)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.PistSN)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.DistCoeff)
        Me.Panel2.Controls.Add(Me.DesignGrav)
        Me.Panel2.Controls.Add(Me.Azero)
        Me.Panel2.Controls.Add(Me.Tcoeff)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.RefLvl)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Location = New System.Drawing.Point(12, 179)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(308, 248)
        Me.Panel2.TabIndex = 3
        '
        'tick
        '
        Me.tick.BackColor = System.Drawing.Color.Transparent
        Me.tick.Image = My.Resources.Resources.tick
        Me.tick.Location = New System.Drawing.Point(210, 213)
        Me.tick.Name = "tick"
        Me.tick.Size = New System.Drawing.Size(19, 18)
        Me.tick.TabIndex = 31
        Me.tick.TabStop = False
        Me.tick.Visible = False
        '
        'cross
        '
        Me.cross.BackColor = System.Drawing.Color.Transparent
        Me.cross.Image = My.Resources.Resources.cross
        Me.cross.Location = New System.Drawing.Point(237, 213)
        Me.cross.Name = "cross"
        Me.cross.Size = New System.Drawing.Size(19, 18)
        Me.cross.TabIndex = 30
        Me.cross.TabStop = False
        Me.cross.Visible = False
        '
        'percSymbol
        '
        Me.percSymbol.AutoSize = True
        Me.percSymbol.BackColor = System.Drawing.Color.Transparent
        Me.percSymbol.Location = New System.Drawing.Point(186, 216)
        Me.percSymbol.Name = "percSymbol"
        Me.percSymbol.Size = New System.Drawing.Size(15, 13)
        Me.percSymbol.TabIndex = 29
        Me.percSymbol.Text = "%"
        Me.percSymbol.Visible = False
        '
        'driftUpDown
        '
        Me.driftUpDown.DecimalPlaces = 4
        Me.driftUpDown.Increment = New Decimal(New Integer() {1, 0, 0, 262144})
        Me.driftUpDown.Location = New System.Drawing.Point(128, 212)
        Me.driftUpDown.Name = "driftUpDown"
        Me.driftUpDown.Size = New System.Drawing.Size(57, 20)
        Me.driftUpDown.TabIndex = 28
        Me.driftUpDown.Visible = False
        '
        'drifttxt
        '
        Me.drifttxt.BackColor = System.Drawing.Color.Transparent
        Me.drifttxt.Location = New System.Drawing.Point(128, 214)
        Me.drifttxt.Name = "drifttxt"
        Me.drifttxt.Size = New System.Drawing.Size(165, 17)
        Me.drifttxt.TabIndex = 27
        Me.drifttxt.TabStop = True
        Me.drifttxt.Text = "-"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(41, 214)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(81, 13)
        Me.Label22.TabIndex = 25
        Me.Label22.Text = "Drift Allowance:"
        '
        'pmassLbl
        '
        Me.pmassLbl.AutoSize = True
        Me.pmassLbl.BackColor = System.Drawing.Color.Transparent
        Me.pmassLbl.Location = New System.Drawing.Point(128, 124)
        Me.pmassLbl.Name = "pmassLbl"
        Me.pmassLbl.Size = New System.Drawing.Size(10, 13)
        Me.pmassLbl.TabIndex = 24
        Me.pmassLbl.Text = "-"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(87, 124)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(35, 13)
        Me.Label21.TabIndex = 23
        Me.Label21.Text = "Mass:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Uncert
        '
        Me.Uncert.AutoSize = True
        Me.Uncert.BackColor = System.Drawing.Color.Transparent
        Me.Uncert.Location = New System.Drawing.Point(128, 196)
        Me.Uncert.Name = "Uncert"
        Me.Uncert.Size = New System.Drawing.Size(10, 13)
        Me.Uncert.TabIndex = 22
        Me.Uncert.Text = "-"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(11, 196)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(111, 13)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Reported Uncertainty:"
        '
        'Mtarr
        '
        Me.Mtarr.AutoSize = True
        Me.Mtarr.BackColor = System.Drawing.Color.Transparent
        Me.Mtarr.Location = New System.Drawing.Point(128, 142)
        Me.Mtarr.Name = "Mtarr"
        Me.Mtarr.Size = New System.Drawing.Size(10, 13)
        Me.Mtarr.TabIndex = 20
        Me.Mtarr.Text = "-"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(97, 142)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(25, 13)
        Me.Label19.TabIndex = 19
        Me.Label19.Text = "Me:"
        '
        'PistModel
        '
        Me.PistModel.AutoSize = True
        Me.PistModel.BackColor = System.Drawing.Color.Transparent
        Me.PistModel.Location = New System.Drawing.Point(128, 34)
        Me.PistModel.Name = "PistModel"
        Me.PistModel.Size = New System.Drawing.Size(10, 13)
        Me.PistModel.TabIndex = 18
        Me.PistModel.Text = "-"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(83, 34)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(39, 13)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "Model:"
        '
        'PistSN
        '
        Me.PistSN.AutoSize = True
        Me.PistSN.BackColor = System.Drawing.Color.Transparent
        Me.PistSN.Location = New System.Drawing.Point(128, 52)
        Me.PistSN.Name = "PistSN"
        Me.PistSN.Size = New System.Drawing.Size(10, 13)
        Me.PistSN.TabIndex = 16
        Me.PistSN.Text = "-"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(69, 52)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(53, 13)
        Me.Label18.TabIndex = 15
        Me.Label18.Text = "Serial No:"
        '
        'DistCoeff
        '
        Me.DistCoeff.AutoSize = True
        Me.DistCoeff.BackColor = System.Drawing.Color.Transparent
        Me.DistCoeff.Location = New System.Drawing.Point(128, 178)
        Me.DistCoeff.Name = "DistCoeff"
        Me.DistCoeff.Size = New System.Drawing.Size(10, 13)
        Me.DistCoeff.TabIndex = 14
        Me.DistCoeff.Text = "-"
        '
        'DesignGrav
        '
        Me.DesignGrav.AutoSize = True
        Me.DesignGrav.BackColor = System.Drawing.Color.Transparent
        Me.DesignGrav.Location = New System.Drawing.Point(128, 88)
        Me.DesignGrav.Name = "DesignGrav"
        Me.DesignGrav.Size = New System.Drawing.Size(10, 13)
        Me.DesignGrav.TabIndex = 13
        Me.DesignGrav.Text = "-"
        '
        'Azero
        '
        Me.Azero.AutoSize = True
        Me.Azero.BackColor = System.Drawing.Color.Transparent
        Me.Azero.Location = New System.Drawing.Point(128, 106)
        Me.Azero.Name = "Azero"
        Me.Azero.Size = New System.Drawing.Size(10, 13)
        Me.Azero.TabIndex = 12
        Me.Azero.Text = "-"
        '
        'Tcoeff
        '
        Me.Tcoeff.AutoSize = True
        Me.Tcoeff.BackColor = System.Drawing.Color.Transparent
        Me.Tcoeff.Location = New System.Drawing.Point(128, 159)
        Me.Tcoeff.Name = "Tcoeff"
        Me.Tcoeff.Size = New System.Drawing.Size(10, 13)
        Me.Tcoeff.TabIndex = 11
        Me.Tcoeff.Text = "-"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(129, 4)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 20)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "Piston"
        '
        'RefLvl
        '
        Me.RefLvl.AutoSize = True
        Me.RefLvl.BackColor = System.Drawing.Color.Transparent
        Me.RefLvl.Location = New System.Drawing.Point(128, 70)
        Me.RefLvl.Name = "RefLvl"
        Me.RefLvl.Size = New System.Drawing.Size(10, 13)
        Me.RefLvl.TabIndex = 9
        Me.RefLvl.Text = "-"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(40, 178)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(82, 13)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Distortion Coeff:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(24, 159)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(98, 13)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Temperature Coeff:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(75, 106)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(47, 13)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Area (0):"
        '
        'WSGrid
        '
        Me.WSGrid.AllowUserToAddRows = False
        Me.WSGrid.AllowUserToDeleteRows = False
        Me.WSGrid.AllowUserToResizeRows = False
        Me.WSGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.WSGrid.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.WSGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.WSGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.WSGrid.DefaultCellStyle = DataGridViewCellStyle2
        Me.WSGrid.EnableHeadersVisualStyles = False
        Me.WSGrid.GridColor = System.Drawing.Color.Silver
        Me.WSGrid.Location = New System.Drawing.Point(0, 47)
        Me.WSGrid.Margin = New System.Windows.Forms.Padding(0)
        Me.WSGrid.Name = "WSGrid"
        Me.WSGrid.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.WSGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.WSGrid.RowHeadersVisible = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.WSGrid.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.WSGrid.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.WSGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.WSGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.WSGrid.Size = New System.Drawing.Size(571, 367)
        Me.WSGrid.TabIndex = 4
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.BackgroundImage = CType(resources.GetObject("Panel3.BackgroundImage"), System.Drawing.Image)
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Controls.Add(Me.wsSNlbl)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.wsNameLbl)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.wsLbl)
        Me.Panel3.Controls.Add(Me.WSGrid)
        Me.Panel3.Location = New System.Drawing.Point(328, 13)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(571, 414)
        Me.Panel3.TabIndex = 5
        '
        'wsSNlbl
        '
        Me.wsSNlbl.AutoSize = True
        Me.wsSNlbl.BackColor = System.Drawing.Color.Transparent
        Me.wsSNlbl.Location = New System.Drawing.Point(343, 30)
        Me.wsSNlbl.Name = "wsSNlbl"
        Me.wsSNlbl.Size = New System.Drawing.Size(10, 13)
        Me.wsSNlbl.TabIndex = 27
        Me.wsSNlbl.Text = "-"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(284, 30)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(53, 13)
        Me.Label23.TabIndex = 26
        Me.Label23.Text = "Serial No:"
        '
        'wsNameLbl
        '
        Me.wsNameLbl.AutoSize = True
        Me.wsNameLbl.BackColor = System.Drawing.Color.Transparent
        Me.wsNameLbl.Location = New System.Drawing.Point(103, 30)
        Me.wsNameLbl.Name = "wsNameLbl"
        Me.wsNameLbl.Size = New System.Drawing.Size(10, 13)
        Me.wsNameLbl.TabIndex = 25
        Me.wsNameLbl.Text = "-"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(3, 30)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(94, 13)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "Weight Set Name:"
        '
        'wsLbl
        '
        Me.wsLbl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.wsLbl.AutoSize = True
        Me.wsLbl.BackColor = System.Drawing.Color.Transparent
        Me.wsLbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wsLbl.Location = New System.Drawing.Point(242, 5)
        Me.wsLbl.Name = "wsLbl"
        Me.wsLbl.Size = New System.Drawing.Size(88, 20)
        Me.wsLbl.TabIndex = 4
        Me.wsLbl.Text = "Weight Set"
        Me.wsLbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TesterInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(78, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(911, 460)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.OK_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TesterInfo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Dead Weight Tester Information"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.tick, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cross, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.driftUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WSGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents WSGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents wsLbl As System.Windows.Forms.Label
    Friend WithEvents Manu As System.Windows.Forms.Label
    Friend WithEvents Model As System.Windows.Forms.Label
    Friend WithEvents CertDate As System.Windows.Forms.Label
    Friend WithEvents Cert As System.Windows.Forms.Label
    Friend WithEvents Fluid As System.Windows.Forms.Label
    Friend WithEvents TesterSN As System.Windows.Forms.Label
    Friend WithEvents DistCoeff As System.Windows.Forms.Label
    Friend WithEvents DesignGrav As System.Windows.Forms.Label
    Friend WithEvents Azero As System.Windows.Forms.Label
    Friend WithEvents Tcoeff As System.Windows.Forms.Label
    Friend WithEvents RefLvl As System.Windows.Forms.Label
    Friend WithEvents PistSN As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents PistModel As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Mtarr As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Uncert As System.Windows.Forms.Label
    Friend WithEvents pmassLbl As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents wsNameLbl As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents drifttxt As System.Windows.Forms.LinkLabel
    Friend WithEvents driftUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents percSymbol As System.Windows.Forms.Label
    Friend WithEvents wsSNlbl As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cross As System.Windows.Forms.PictureBox
    Friend WithEvents tick As System.Windows.Forms.PictureBox
End Class
