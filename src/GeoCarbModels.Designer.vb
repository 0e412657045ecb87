<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GeoCarbModels
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.OrganizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveGraphAsPDFFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsPDFFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsWmFFilevectorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsJPEGFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToBitmapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportToExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAllPlottedDataToExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenModelOutputInEXCELToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InoutArraysToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UboutConstantsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ErrorSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RestoreSystemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RoyerEtAl2014ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MarcillyEtAl2021M12ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MarcillyEtAl2021M11ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MarcillyEtAl2021M9ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.MyOwnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LatestModelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.BernerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChmDocumentationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.AccompanyingPapertoComeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Errors = New System.Windows.Forms.CheckBox()
        Me.MonteCarlo_RadioButton = New System.Windows.Forms.RadioButton()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckMODEL = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.RadioOxygen = New System.Windows.Forms.RadioButton()
        Me.RadioTemp = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CheckM21 = New System.Windows.Forms.CheckBox()
        Me.CheckRoyer = New System.Windows.Forms.CheckBox()
        Me.CheckSION = New System.Windows.Forms.CheckBox()
        Me.CheckCOPSE = New System.Windows.Forms.CheckBox()
        Me.CheckCOPSEH = New System.Windows.Forms.CheckBox()
        Me.CheckGEOCLIM = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.CheckLOESS = New System.Windows.Forms.CheckBox()
        Me.CheckRunningMean = New System.Windows.Forms.CheckBox()
        Me.BinError = New System.Windows.Forms.CheckBox()
        Me.CheckPaleosols = New System.Windows.Forms.CheckBox()
        Me.CheckStomata = New System.Windows.Forms.CheckBox()
        Me.CheckLiverworts = New System.Windows.Forms.CheckBox()
        Me.CheckAlkenones = New System.Windows.Forms.CheckBox()
        Me.CheckBoron = New System.Windows.Forms.CheckBox()
        Me.CheckPlankton = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Chart2 = New dotnetCHARTING.WinForms.Chart()
        Me.Chart1 = New dotnetCHARTING.WinForms.Chart()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OrganizeToolStripMenuItem, Me.EditToolStripMenuItem, Me.RestoreSystemToolStripMenuItem, Me.ConfigureToolStripMenuItem, Me.MapsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1040, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'OrganizeToolStripMenuItem
        '
        Me.OrganizeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveGraphAsPDFFileToolStripMenuItem, Me.SaveToBitmapToolStripMenuItem, Me.ToolStripSeparator9, Me.ExportToExcelToolStripMenuItem, Me.SaveAllPlottedDataToExcelToolStripMenuItem, Me.OpenModelOutputInEXCELToolStripMenuItem, Me.ToolStripSeparator10, Me.ExitToolStripMenuItem})
        Me.OrganizeToolStripMenuItem.Name = "OrganizeToolStripMenuItem"
        Me.OrganizeToolStripMenuItem.Text = "Organize"
        '
        'SaveGraphAsPDFFileToolStripMenuItem
        '
        Me.SaveGraphAsPDFFileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AsPDFFileToolStripMenuItem, Me.AsWmFFilevectorToolStripMenuItem, Me.AsJPEGFileToolStripMenuItem})
        Me.SaveGraphAsPDFFileToolStripMenuItem.Name = "SaveGraphAsPDFFileToolStripMenuItem"
        Me.SaveGraphAsPDFFileToolStripMenuItem.Text = "Save Graph"
        '
        'AsPDFFileToolStripMenuItem
        '
        Me.AsPDFFileToolStripMenuItem.Name = "AsPDFFileToolStripMenuItem"
        Me.AsPDFFileToolStripMenuItem.Text = "As PDF File"
        '
        'AsWmFFilevectorToolStripMenuItem
        '
        Me.AsWmFFilevectorToolStripMenuItem.Name = "AsWmFFilevectorToolStripMenuItem"
        Me.AsWmFFilevectorToolStripMenuItem.Text = "As WMF File"
        '
        'AsJPEGFileToolStripMenuItem
        '
        Me.AsJPEGFileToolStripMenuItem.Name = "AsJPEGFileToolStripMenuItem"
        Me.AsJPEGFileToolStripMenuItem.Text = "As JPEG File"
        '
        'SaveToBitmapToolStripMenuItem
        '
        Me.SaveToBitmapToolStripMenuItem.Name = "SaveToBitmapToolStripMenuItem"
        Me.SaveToBitmapToolStripMenuItem.Text = "Save to Bitmap"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        '
        'ExportToExcelToolStripMenuItem
        '
        Me.ExportToExcelToolStripMenuItem.Name = "ExportToExcelToolStripMenuItem"
        Me.ExportToExcelToolStripMenuItem.Text = "Export to Excel"
        '
        'SaveAllPlottedDataToExcelToolStripMenuItem
        '
        Me.SaveAllPlottedDataToExcelToolStripMenuItem.Name = "SaveAllPlottedDataToExcelToolStripMenuItem"
        Me.SaveAllPlottedDataToExcelToolStripMenuItem.Text = "Save All Plotted Data to Excel"
        '
        'OpenModelOutputInEXCELToolStripMenuItem
        '
        Me.OpenModelOutputInEXCELToolStripMenuItem.Name = "OpenModelOutputInEXCELToolStripMenuItem"
        Me.OpenModelOutputInEXCELToolStripMenuItem.Text = "Open Model Output in Excel"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InoutArraysToolStripMenuItem, Me.UboutConstantsToolStripMenuItem, Me.ToolStripSeparator14, Me.ErrorSettingToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'InoutArraysToolStripMenuItem
        '
        Me.InoutArraysToolStripMenuItem.Name = "InoutArraysToolStripMenuItem"
        Me.InoutArraysToolStripMenuItem.Text = "Input Arrays"
        '
        'UboutConstantsToolStripMenuItem
        '
        Me.UboutConstantsToolStripMenuItem.Name = "UboutConstantsToolStripMenuItem"
        Me.UboutConstantsToolStripMenuItem.Text = "Input Constants"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        '
        'ErrorSettingToolStripMenuItem
        '
        Me.ErrorSettingToolStripMenuItem.Name = "ErrorSettingToolStripMenuItem"
        Me.ErrorSettingToolStripMenuItem.Text = "Error Setting"
        '
        'RestoreSystemToolStripMenuItem
        '
        Me.RestoreSystemToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RoyerEtAl2014ToolStripMenuItem, Me.ToolStripSeparator3, Me.MarcillyEtAl2021M12ToolStripMenuItem, Me.MarcillyEtAl2021M11ToolStripMenuItem, Me.MarcillyEtAl2021M9ToolStripMenuItem, Me.ToolStripSeparator5, Me.MyOwnToolStripMenuItem, Me.LatestModelToolStripMenuItem, Me.ToolStripSeparator6, Me.BernerToolStripMenuItem})
        Me.RestoreSystemToolStripMenuItem.Name = "RestoreSystemToolStripMenuItem"
        Me.RestoreSystemToolStripMenuItem.Text = "Restore System"
        '
        'RoyerEtAl2014ToolStripMenuItem
        '
        Me.RoyerEtAl2014ToolStripMenuItem.Name = "RoyerEtAl2014ToolStripMenuItem"
        Me.RoyerEtAl2014ToolStripMenuItem.Text = "Royer et al. 2014"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'MarcillyEtAl2021M12ToolStripMenuItem
        '
        Me.MarcillyEtAl2021M12ToolStripMenuItem.Name = "MarcillyEtAl2021M12ToolStripMenuItem"
        Me.MarcillyEtAl2021M12ToolStripMenuItem.Text = "Marcilly et al. 2021 M12"
        '
        'MarcillyEtAl2021M11ToolStripMenuItem
        '
        Me.MarcillyEtAl2021M11ToolStripMenuItem.Name = "MarcillyEtAl2021M11ToolStripMenuItem"
        Me.MarcillyEtAl2021M11ToolStripMenuItem.Text = "Marcilly et al. 2021 M11"
        '
        'MarcillyEtAl2021M9ToolStripMenuItem
        '
        Me.MarcillyEtAl2021M9ToolStripMenuItem.Name = "MarcillyEtAl2021M9ToolStripMenuItem"
        Me.MarcillyEtAl2021M9ToolStripMenuItem.Text = "Marcilly et al. 2021 M9"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'MyOwnToolStripMenuItem
        '
        Me.MyOwnToolStripMenuItem.Name = "MyOwnToolStripMenuItem"
        Me.MyOwnToolStripMenuItem.Text = "MyOwn"
        '
        'LatestModelToolStripMenuItem
        '
        Me.LatestModelToolStripMenuItem.Name = "LatestModelToolStripMenuItem"
        Me.LatestModelToolStripMenuItem.Text = "Latest Model"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'BernerToolStripMenuItem
        '
        Me.BernerToolStripMenuItem.Name = "BernerToolStripMenuItem"
        Me.BernerToolStripMenuItem.Text = "Berner (library curve)"
        '
        'ConfigureToolStripMenuItem
        '
        Me.ConfigureToolStripMenuItem.Name = "ConfigureToolStripMenuItem"
        Me.ConfigureToolStripMenuItem.Text = "Configure"
        '
        'MapsToolStripMenuItem
        '
        Me.MapsToolStripMenuItem.Name = "MapsToolStripMenuItem"
        Me.MapsToolStripMenuItem.Text = "Maps"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChmDocumentationToolStripMenuItem, Me.PDFToolStripMenuItem, Me.ToolStripSeparator2, Me.AccompanyingPapertoComeToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'ChmDocumentationToolStripMenuItem
        '
        Me.ChmDocumentationToolStripMenuItem.Name = "ChmDocumentationToolStripMenuItem"
        Me.ChmDocumentationToolStripMenuItem.Text = "Help (CHM)"
        '
        'PDFToolStripMenuItem
        '
        Me.PDFToolStripMenuItem.Name = "PDFToolStripMenuItem"
        Me.PDFToolStripMenuItem.Text = "Help (PDF)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'AccompanyingPapertoComeToolStripMenuItem
        '
        Me.AccompanyingPapertoComeToolStripMenuItem.Name = "AccompanyingPapertoComeToolStripMenuItem"
        Me.AccompanyingPapertoComeToolStripMenuItem.Text = "Accompanying Paper"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.CheckMODEL)
        Me.GroupBox1.Controls.Add(Me.CheckBox6)
        Me.GroupBox1.Controls.Add(Me.MonteCarlo_RadioButton)
        Me.GroupBox1.Controls.Add(Me.Errors)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 28)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(250, 112)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.Text = "Model run"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(10, 18)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 30)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Run Model"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Errors
        '
        Me.Errors.AutoSize = True
        Me.Errors.Location = New System.Drawing.Point(120, 18)
        Me.Errors.Name = "Errors"
        Me.Errors.Size = New System.Drawing.Size(85, 17)
        Me.Errors.TabIndex = 3
        Me.Errors.Text = "± error run"
        Me.Errors.UseVisualStyleBackColor = True
        '
        'MonteCarlo_RadioButton
        '
        Me.MonteCarlo_RadioButton.AutoSize = True
        Me.MonteCarlo_RadioButton.Location = New System.Drawing.Point(120, 40)
        Me.MonteCarlo_RadioButton.Name = "MonteCarlo_RadioButton"
        Me.MonteCarlo_RadioButton.Size = New System.Drawing.Size(105, 17)
        Me.MonteCarlo_RadioButton.TabIndex = 4
        Me.MonteCarlo_RadioButton.Text = "Monte Carlo run"
        Me.MonteCarlo_RadioButton.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(10, 64)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(160, 17)
        Me.CheckBox6.TabIndex = 5
        Me.CheckBox6.Text = "Glacial interval 440-450 Ma"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckMODEL
        '
        Me.CheckMODEL.AutoSize = True
        Me.CheckMODEL.Enabled = False
        Me.CheckMODEL.Location = New System.Drawing.Point(10, 87)
        Me.CheckMODEL.Name = "CheckMODEL"
        Me.CheckMODEL.Size = New System.Drawing.Size(100, 17)
        Me.CheckMODEL.TabIndex = 6
        Me.CheckMODEL.Text = "Last model run"
        Me.CheckMODEL.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(130, 87)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(95, 17)
        Me.CheckBox1.TabIndex = 7
        Me.CheckBox1.Text = "Clear charts"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TextBox6)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.TextBox5)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.TextBox4)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Location = New System.Drawing.Point(266, 28)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(220, 112)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.Text = "Climate sensitivity"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "deltaT2X (K per doubling)"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(155, 19)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(55, 20)
        Me.TextBox4.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "GLAC (glacial factor)"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(155, 45)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(55, 20)
        Me.TextBox5.TabIndex = 12
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 74)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 13)
        Me.Label12.TabIndex = 13
        Me.Label12.Text = "Glacial deltaT2X (K)"
        '
        'TextBox6
        '
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Location = New System.Drawing.Point(155, 71)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(55, 20)
        Me.TextBox6.TabIndex = 14
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioTemp)
        Me.GroupBox3.Controls.Add(Me.RadioOxygen)
        Me.GroupBox3.Controls.Add(Me.TextBox3)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.TextBox2)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Location = New System.Drawing.Point(494, 28)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(200, 112)
        Me.GroupBox3.TabIndex = 15
        Me.GroupBox3.Text = "Axes and upper chart"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "CO2 maximum (ppm)"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(130, 19)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(60, 20)
        Me.TextBox2.TabIndex = 17
        Me.TextBox2.Text = "6000"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Oldest age (Ma)"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(130, 45)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(60, 20)
        Me.TextBox3.TabIndex = 19
        Me.TextBox3.Text = "570"
        '
        'RadioOxygen
        '
        Me.RadioOxygen.AutoSize = True
        Me.RadioOxygen.Checked = True
        Me.RadioOxygen.TabStop = True
        Me.RadioOxygen.Location = New System.Drawing.Point(8, 70)
        Me.RadioOxygen.Name = "RadioOxygen"
        Me.RadioOxygen.Size = New System.Drawing.Size(80, 17)
        Me.RadioOxygen.TabIndex = 20
        Me.RadioOxygen.Text = "O2 (%)"
        Me.RadioOxygen.UseVisualStyleBackColor = True
        '
        'RadioTemp
        '
        Me.RadioTemp.AutoSize = True
        Me.RadioTemp.Location = New System.Drawing.Point(8, 90)
        Me.RadioTemp.Name = "RadioTemp"
        Me.RadioTemp.Size = New System.Drawing.Size(150, 17)
        Me.RadioTemp.TabIndex = 21
        Me.RadioTemp.Text = "SST and GAT temperature"
        Me.RadioTemp.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckGEOCLIM)
        Me.GroupBox2.Controls.Add(Me.CheckCOPSEH)
        Me.GroupBox2.Controls.Add(Me.CheckCOPSE)
        Me.GroupBox2.Controls.Add(Me.CheckSION)
        Me.GroupBox2.Controls.Add(Me.CheckRoyer)
        Me.GroupBox2.Controls.Add(Me.CheckM21)
        Me.GroupBox2.Location = New System.Drawing.Point(702, 28)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(330, 112)
        Me.GroupBox2.TabIndex = 22
        Me.GroupBox2.Text = "Library models (CO2)"
        '
        'CheckM21
        '
        Me.CheckM21.AutoSize = True
        Me.CheckM21.Location = New System.Drawing.Point(10, 20)
        Me.CheckM21.Name = "CheckM21"
        Me.CheckM21.Size = New System.Drawing.Size(150, 17)
        Me.CheckM21.TabIndex = 23
        Me.CheckM21.Text = "Marcilly et al. 2021 (M12)"
        Me.CheckM21.UseVisualStyleBackColor = True
        '
        'CheckRoyer
        '
        Me.CheckRoyer.AutoSize = True
        Me.CheckRoyer.Location = New System.Drawing.Point(10, 43)
        Me.CheckRoyer.Name = "CheckRoyer"
        Me.CheckRoyer.Size = New System.Drawing.Size(150, 17)
        Me.CheckRoyer.TabIndex = 24
        Me.CheckRoyer.Text = "Royer et al. 2014"
        Me.CheckRoyer.UseVisualStyleBackColor = True
        '
        'CheckSION
        '
        Me.CheckSION.AutoSize = True
        Me.CheckSION.Location = New System.Drawing.Point(10, 66)
        Me.CheckSION.Name = "CheckSION"
        Me.CheckSION.Size = New System.Drawing.Size(150, 17)
        Me.CheckSION.TabIndex = 25
        Me.CheckSION.Text = "SCION"
        Me.CheckSION.UseVisualStyleBackColor = True
        '
        'CheckCOPSE
        '
        Me.CheckCOPSE.AutoSize = True
        Me.CheckCOPSE.Location = New System.Drawing.Point(170, 20)
        Me.CheckCOPSE.Name = "CheckCOPSE"
        Me.CheckCOPSE.Size = New System.Drawing.Size(150, 17)
        Me.CheckCOPSE.TabIndex = 26
        Me.CheckCOPSE.Text = "COPSE"
        Me.CheckCOPSE.UseVisualStyleBackColor = True
        '
        'CheckCOPSEH
        '
        Me.CheckCOPSEH.AutoSize = True
        Me.CheckCOPSEH.Location = New System.Drawing.Point(170, 43)
        Me.CheckCOPSEH.Name = "CheckCOPSEH"
        Me.CheckCOPSEH.Size = New System.Drawing.Size(150, 17)
        Me.CheckCOPSEH.TabIndex = 27
        Me.CheckCOPSEH.Text = "COPSE hybrid"
        Me.CheckCOPSEH.UseVisualStyleBackColor = True
        '
        'CheckGEOCLIM
        '
        Me.CheckGEOCLIM.AutoSize = True
        Me.CheckGEOCLIM.Location = New System.Drawing.Point(170, 66)
        Me.CheckGEOCLIM.Name = "CheckGEOCLIM"
        Me.CheckGEOCLIM.Size = New System.Drawing.Size(150, 17)
        Me.CheckGEOCLIM.TabIndex = 28
        Me.CheckGEOCLIM.Text = "GEOCLIM"
        Me.CheckGEOCLIM.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox6.Controls.Add(Me.CheckBox3)
        Me.GroupBox6.Controls.Add(Me.CheckPlankton)
        Me.GroupBox6.Controls.Add(Me.CheckBoron)
        Me.GroupBox6.Controls.Add(Me.CheckAlkenones)
        Me.GroupBox6.Controls.Add(Me.CheckLiverworts)
        Me.GroupBox6.Controls.Add(Me.CheckStomata)
        Me.GroupBox6.Controls.Add(Me.CheckPaleosols)
        Me.GroupBox6.Controls.Add(Me.BinError)
        Me.GroupBox6.Controls.Add(Me.CheckRunningMean)
        Me.GroupBox6.Controls.Add(Me.CheckLOESS)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 144)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(1024, 64)
        Me.GroupBox6.TabIndex = 29
        Me.GroupBox6.Text = "CO2 proxies"
        '
        'CheckLOESS
        '
        Me.CheckLOESS.AutoSize = True
        Me.CheckLOESS.Location = New System.Drawing.Point(10, 18)
        Me.CheckLOESS.Name = "CheckLOESS"
        Me.CheckLOESS.Size = New System.Drawing.Size(120, 17)
        Me.CheckLOESS.TabIndex = 30
        Me.CheckLOESS.Text = "Foster 2017 means"
        Me.CheckLOESS.UseVisualStyleBackColor = True
        '
        'CheckRunningMean
        '
        Me.CheckRunningMean.AutoSize = True
        Me.CheckRunningMean.Location = New System.Drawing.Point(140, 18)
        Me.CheckRunningMean.Name = "CheckRunningMean"
        Me.CheckRunningMean.Size = New System.Drawing.Size(120, 17)
        Me.CheckRunningMean.TabIndex = 31
        Me.CheckRunningMean.Text = "Binned (10 Myr)"
        Me.CheckRunningMean.UseVisualStyleBackColor = True
        '
        'BinError
        '
        Me.BinError.AutoSize = True
        Me.BinError.Location = New System.Drawing.Point(270, 18)
        Me.BinError.Name = "BinError"
        Me.BinError.Size = New System.Drawing.Size(160, 17)
        Me.BinError.TabIndex = 32
        Me.BinError.Text = "Binned error x 1.96 only"
        Me.BinError.UseVisualStyleBackColor = True
        '
        'CheckPaleosols
        '
        Me.CheckPaleosols.AutoSize = True
        Me.CheckPaleosols.Location = New System.Drawing.Point(440, 18)
        Me.CheckPaleosols.Name = "CheckPaleosols"
        Me.CheckPaleosols.Size = New System.Drawing.Size(80, 17)
        Me.CheckPaleosols.TabIndex = 33
        Me.CheckPaleosols.Text = "Paleosols"
        Me.CheckPaleosols.UseVisualStyleBackColor = True
        '
        'CheckStomata
        '
        Me.CheckStomata.AutoSize = True
        Me.CheckStomata.Location = New System.Drawing.Point(530, 18)
        Me.CheckStomata.Name = "CheckStomata"
        Me.CheckStomata.Size = New System.Drawing.Size(80, 17)
        Me.CheckStomata.TabIndex = 34
        Me.CheckStomata.Text = "Stomata"
        Me.CheckStomata.UseVisualStyleBackColor = True
        '
        'CheckLiverworts
        '
        Me.CheckLiverworts.AutoSize = True
        Me.CheckLiverworts.Location = New System.Drawing.Point(620, 18)
        Me.CheckLiverworts.Name = "CheckLiverworts"
        Me.CheckLiverworts.Size = New System.Drawing.Size(80, 17)
        Me.CheckLiverworts.TabIndex = 35
        Me.CheckLiverworts.Text = "Liverworts"
        Me.CheckLiverworts.UseVisualStyleBackColor = True
        '
        'CheckAlkenones
        '
        Me.CheckAlkenones.AutoSize = True
        Me.CheckAlkenones.Location = New System.Drawing.Point(710, 18)
        Me.CheckAlkenones.Name = "CheckAlkenones"
        Me.CheckAlkenones.Size = New System.Drawing.Size(80, 17)
        Me.CheckAlkenones.TabIndex = 36
        Me.CheckAlkenones.Text = "Alkenones"
        Me.CheckAlkenones.UseVisualStyleBackColor = True
        '
        'CheckBoron
        '
        Me.CheckBoron.AutoSize = True
        Me.CheckBoron.Location = New System.Drawing.Point(800, 18)
        Me.CheckBoron.Name = "CheckBoron"
        Me.CheckBoron.Size = New System.Drawing.Size(90, 17)
        Me.CheckBoron.TabIndex = 37
        Me.CheckBoron.Text = "Boron (d11B)"
        Me.CheckBoron.UseVisualStyleBackColor = True
        '
        'CheckPlankton
        '
        Me.CheckPlankton.AutoSize = True
        Me.CheckPlankton.Location = New System.Drawing.Point(900, 18)
        Me.CheckPlankton.Name = "CheckPlankton"
        Me.CheckPlankton.Size = New System.Drawing.Size(100, 17)
        Me.CheckPlankton.TabIndex = 38
        Me.CheckPlankton.Text = "Phytoplankton"
        Me.CheckPlankton.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(10, 40)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(200, 17)
        Me.CheckBox3.TabIndex = 39
        Me.CheckBox3.Text = "Glacial CO2 threshold for deltaT2X"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(220, 38)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(50, 20)
        Me.NumericUpDown1.TabIndex = 40
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(275, 41)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(14, 13)
        Me.Label7.TabIndex = 41
        Me.Label7.Text = "K"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 215)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "Messages"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(70, 212)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(962, 20)
        Me.TextBox1.TabIndex = 43
        '
        'Chart2
        '
        Me.Chart2.Background.Color = System.Drawing.Color.White
        Me.Chart2.Location = New System.Drawing.Point(8, 238)
        Me.Chart2.Name = "Chart2"
        Me.Chart2.Size = New System.Drawing.Size(1024, 220)
        Me.Chart2.TabIndex = 44
        '
        'Chart1
        '
        Me.Chart1.Background.Color = System.Drawing.Color.White
        Me.Chart1.Location = New System.Drawing.Point(8, 462)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Size = New System.Drawing.Size(1024, 440)
        Me.Chart1.TabIndex = 45
        '
        'GeoCarbModels
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1090, 940)
        Me.Controls.Add(Me.Chart1)
        Me.Controls.Add(Me.Chart2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "GeoCarbModels"
        Me.Text = "GEOCARB_NET2023  (MODELS, PROXIES AND RUNS)"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Chart1 As dotnetCHARTING.WinForms.Chart
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents MonteCarlo_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ChmDocumentationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PDFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrganizeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveGraphAsPDFFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToBitmapToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportToExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RestoreSystemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RoyerEtAl2014ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarcillyEtAl2021M12ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarcillyEtAl2021M11ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarcillyEtAl2021M9ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ConfigureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AsPDFFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AsWmFFilevectorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AsJPEGFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenModelOutputInEXCELToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MyOwnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MapsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BernerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LatestModelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InoutArraysToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UboutConstantsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ErrorSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As ToolStripSeparator
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckCOPSE As System.Windows.Forms.CheckBox
    Friend WithEvents CheckCOPSEH As System.Windows.Forms.CheckBox
    Friend WithEvents CheckGEOCLIM As System.Windows.Forms.CheckBox
    Friend WithEvents CheckSION As System.Windows.Forms.CheckBox
    Friend WithEvents CheckLOESS As System.Windows.Forms.CheckBox
    Friend WithEvents CheckRunningMean As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents SaveAllPlottedDataToExcelToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckRoyer As System.Windows.Forms.CheckBox
    Friend WithEvents CheckM21 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox18 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckLiverworts As System.Windows.Forms.CheckBox
    Friend WithEvents CheckStomata As System.Windows.Forms.CheckBox
    Friend WithEvents CheckPaleosols As System.Windows.Forms.CheckBox
    Friend WithEvents CheckPlankton As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoron As System.Windows.Forms.CheckBox
    Friend WithEvents CheckAlkenones As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents RadioTemp As System.Windows.Forms.RadioButton
    Friend WithEvents RadioOxygen As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents AccompanyingPapertoComeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CheckMODEL As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Errors As System.Windows.Forms.CheckBox
    Friend WithEvents BinError As System.Windows.Forms.CheckBox
    Friend WithEvents Chart2 As dotnetCHARTING.WinForms.Chart
End Class
