<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GeoCarbIn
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
        Dim Annotation1 As dotnetCHARTING.WinForms.Annotation = New dotnetCHARTING.WinForms.Annotation()
        Dim BoxHeaderOptions1 As dotnetCHARTING.WinForms.BoxHeaderOptions = New dotnetCHARTING.WinForms.BoxHeaderOptions()
        Dim BoxHeaderOptions2 As dotnetCHARTING.WinForms.BoxHeaderOptions = New dotnetCHARTING.WinForms.BoxHeaderOptions()
        Dim BoxHeaderOptions3 As dotnetCHARTING.WinForms.BoxHeaderOptions = New dotnetCHARTING.WinForms.BoxHeaderOptions()
        Dim View3D1 As dotnetCHARTING.WinForms.View3D = New dotnetCHARTING.WinForms.View3D()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.OrganiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveInputFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveScreenAsBITMAPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DrawToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeEntireColumnsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AUTOTESTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SetPlateTectonicDegassingParameterfSRToToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SubductionFlux0360MaAndScalednormalizedZirconFrequency370579MaMarcillyEtAl2021Model2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CEEDSubductionFlux500MaZrTo570MaNEWToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScaledNormalizedZirconFrequencyMarcillyEtAl2021ModelM11ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.SubductionFluxCalculatedFromMerdithEtAl2021ModelNEWToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WeatheringParametersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdatesFAInAllOptionsBelowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateFAWfAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateFAw10fAWithAridCorrectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FAWfA102023OnSCOTESEReconstructionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FAWfA202310Plus4050NSWithAridPANGEACorrectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.FAw10fA2023OnSCOTESEReconstructionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FAw10fA2023OnSCOTESEReconstructionWithAridPangeaCorrectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FAw10fA2023OnMerdithReconstructionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FAw10fA2023OnMerdithReconstructionWithAridPangeaCorrectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FAw10fAWith5SutureCorrection2023ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateFAw10fAAricCorrectionPALEOZOICArcExhumationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdatefAw10fAWithAridCorrectionArcExhumationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.SetWEATHERINGGodderisWEATHERINGBernerincludingGEOGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeGEOGGodderisToGEOGBernerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.UpdateD13CCarmerJarvis2020SrAndD34SSchachatEtAl2018ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateD13CexperimentalToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LibraryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RoyerEtAl2018ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.MarcillyEtAl2021MOdel12ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MarcillyEtAl2021Model11ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MyOwnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LatestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Chart1 = New dotnetCHARTING.WinForms.Chart()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OrganiseToolStripMenuItem, Me.DrawToolStripMenuItem, Me.ListToolStripMenuItem, Me.ChangeEntireColumnsToolStripMenuItem, Me.LibraryToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(4, 1, 0, 1)
        Me.MenuStrip1.Size = New System.Drawing.Size(1118, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'OrganiseToolStripMenuItem
        '
        Me.OrganiseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveInputFileToolStripMenuItem, Me.ToolStripSeparator1, Me.ExitToolStripMenuItem, Me.SaveScreenAsBITMAPToolStripMenuItem})
        Me.OrganiseToolStripMenuItem.Name = "OrganiseToolStripMenuItem"
        Me.OrganiseToolStripMenuItem.Size = New System.Drawing.Size(66, 22)
        Me.OrganiseToolStripMenuItem.Text = "Organise"
        '
        'SaveInputFileToolStripMenuItem
        '
        Me.SaveInputFileToolStripMenuItem.Name = "SaveInputFileToolStripMenuItem"
        Me.SaveInputFileToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.SaveInputFileToolStripMenuItem.Text = "Save Input File"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(192, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'SaveScreenAsBITMAPToolStripMenuItem
        '
        Me.SaveScreenAsBITMAPToolStripMenuItem.Name = "SaveScreenAsBITMAPToolStripMenuItem"
        Me.SaveScreenAsBITMAPToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.SaveScreenAsBITMAPToolStripMenuItem.Text = "Save Screen as BITMAP"
        Me.SaveScreenAsBITMAPToolStripMenuItem.Visible = False
        '
        'DrawToolStripMenuItem
        '
        Me.DrawToolStripMenuItem.Name = "DrawToolStripMenuItem"
        Me.DrawToolStripMenuItem.Size = New System.Drawing.Size(46, 22)
        Me.DrawToolStripMenuItem.Text = "Draw"
        '
        'ListToolStripMenuItem
        '
        Me.ListToolStripMenuItem.Name = "ListToolStripMenuItem"
        Me.ListToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.ListToolStripMenuItem.Text = "Show Input List"
        '
        'ChangeEntireColumnsToolStripMenuItem
        '
        Me.ChangeEntireColumnsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AUTOTESTToolStripMenuItem, Me.ToolStripSeparator2, Me.SetPlateTectonicDegassingParameterfSRToToolStripMenuItem, Me.WeatheringParametersToolStripMenuItem, Me.ToolStripSeparator6, Me.SetWEATHERINGGodderisWEATHERINGBernerincludingGEOGToolStripMenuItem, Me.ChangeGEOGGodderisToGEOGBernerToolStripMenuItem, Me.ToolStripSeparator10, Me.UpdateD13CCarmerJarvis2020SrAndD34SSchachatEtAl2018ToolStripMenuItem, Me.UpdateD13CexperimentalToolStripMenuItem1})
        Me.ChangeEntireColumnsToolStripMenuItem.Name = "ChangeEntireColumnsToolStripMenuItem"
        Me.ChangeEntireColumnsToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.ChangeEntireColumnsToolStripMenuItem.Text = "Change Entire Columns"
        '
        'AUTOTESTToolStripMenuItem
        '
        Me.AUTOTESTToolStripMenuItem.Name = "AUTOTESTToolStripMenuItem"
        Me.AUTOTESTToolStripMenuItem.Size = New System.Drawing.Size(558, 22)
        Me.AUTOTESTToolStripMenuItem.Text = "Set one or several time-series values to present-day "
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(555, 6)
        '
        'SetPlateTectonicDegassingParameterfSRToToolStripMenuItem
        '
        Me.SetPlateTectonicDegassingParameterfSRToToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SubductionFlux0360MaAndScalednormalizedZirconFrequency370579MaMarcillyEtAl2021Model2ToolStripMenuItem, Me.CEEDSubductionFlux500MaZrTo570MaNEWToolStripMenuItem, Me.ScaledNormalizedZirconFrequencyMarcillyEtAl2021ModelM11ToolStripMenuItem, Me.ToolStripSeparator7, Me.SubductionFluxCalculatedFromMerdithEtAl2021ModelNEWToolStripMenuItem})
        Me.SetPlateTectonicDegassingParameterfSRToToolStripMenuItem.Name = "SetPlateTectonicDegassingParameterfSRToToolStripMenuItem"
        Me.SetPlateTectonicDegassingParameterfSRToToolStripMenuItem.Size = New System.Drawing.Size(558, 22)
        Me.SetPlateTectonicDegassingParameterfSRToToolStripMenuItem.Text = "Replace 'fSR' (Plate Tectonic Degassing) with:"
        '
        'SubductionFlux0360MaAndScalednormalizedZirconFrequency370579MaMarcillyEtAl2021Model2ToolStripMenuItem
        '
        Me.SubductionFlux0360MaAndScalednormalizedZirconFrequency370579MaMarcillyEtAl2021Model2ToolStripMenuItem.Name = "SubductionFlux0360MaAndScalednormalizedZirconFrequency370579MaMarcillyEtAl2021Model2ToolStripMenuItem"
        Me.SubductionFlux0360MaAndScalednormalizedZirconFrequency370579MaMarcillyEtAl2021Model2ToolStripMenuItem.Size = New System.Drawing.Size(702, 22)
        Me.SubductionFlux0360MaAndScalednormalizedZirconFrequency370579MaMarcillyEtAl2021Model2ToolStripMenuItem.Text = "HYBRID: Subduction flux 0-350 Ma and scaled/normalized Zircon Frequency 360-570 M" & _
    "a (Marcilly et al. 2021: Model 12)"
        '
        'CEEDSubductionFlux500MaZrTo570MaNEWToolStripMenuItem
        '
        Me.CEEDSubductionFlux500MaZrTo570MaNEWToolStripMenuItem.Name = "CEEDSubductionFlux500MaZrTo570MaNEWToolStripMenuItem"
        Me.CEEDSubductionFlux500MaZrTo570MaNEWToolStripMenuItem.Size = New System.Drawing.Size(702, 22)
        Me.CEEDSubductionFlux500MaZrTo570MaNEWToolStripMenuItem.Text = "HYBRID: Subduction Flux 0-500 Ma and scaled/normalized Zircon Frequency 550-570 M" & _
    "a "
        '
        'ScaledNormalizedZirconFrequencyMarcillyEtAl2021ModelM11ToolStripMenuItem
        '
        Me.ScaledNormalizedZirconFrequencyMarcillyEtAl2021ModelM11ToolStripMenuItem.Name = "ScaledNormalizedZirconFrequencyMarcillyEtAl2021ModelM11ToolStripMenuItem"
        Me.ScaledNormalizedZirconFrequencyMarcillyEtAl2021ModelM11ToolStripMenuItem.Size = New System.Drawing.Size(702, 22)
        Me.ScaledNormalizedZirconFrequencyMarcillyEtAl2021ModelM11ToolStripMenuItem.Text = "Scaled/Normalized Zircon Frequency (Marcilly et al. 2021: Model M11)"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(699, 6)
        '
        'SubductionFluxCalculatedFromMerdithEtAl2021ModelNEWToolStripMenuItem
        '
        Me.SubductionFluxCalculatedFromMerdithEtAl2021ModelNEWToolStripMenuItem.Name = "SubductionFluxCalculatedFromMerdithEtAl2021ModelNEWToolStripMenuItem"
        Me.SubductionFluxCalculatedFromMerdithEtAl2021ModelNEWToolStripMenuItem.Size = New System.Drawing.Size(702, 22)
        Me.SubductionFluxCalculatedFromMerdithEtAl2021ModelNEWToolStripMenuItem.Text = "Subduction Flux Calculated from Merdith et al (2021) model "
        '
        'WeatheringParametersToolStripMenuItem
        '
        Me.WeatheringParametersToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UpdatesFAInAllOptionsBelowToolStripMenuItem, Me.UpdateFAWfAToolStripMenuItem, Me.UpdateFAw10fAWithAridCorrectionToolStripMenuItem, Me.FAWfA102023OnSCOTESEReconstructionToolStripMenuItem, Me.FAWfA202310Plus4050NSWithAridPANGEACorrectionToolStripMenuItem, Me.ToolStripSeparator9, Me.FAw10fA2023OnSCOTESEReconstructionToolStripMenuItem, Me.FAw10fA2023OnSCOTESEReconstructionWithAridPangeaCorrectionToolStripMenuItem, Me.FAw10fA2023OnMerdithReconstructionToolStripMenuItem, Me.FAw10fA2023OnMerdithReconstructionWithAridPangeaCorrectionToolStripMenuItem, Me.FAw10fAWith5SutureCorrection2023ToolStripMenuItem, Me.UpdateFAw10fAAricCorrectionPALEOZOICArcExhumationToolStripMenuItem, Me.UpdatefAw10fAWithAridCorrectionArcExhumationToolStripMenuItem})
        Me.WeatheringParametersToolStripMenuItem.Name = "WeatheringParametersToolStripMenuItem"
        Me.WeatheringParametersToolStripMenuItem.Size = New System.Drawing.Size(558, 22)
        Me.WeatheringParametersToolStripMenuItem.Text = "Replace 'fAW/fA_G' (Fraction of land area undergoing chemical weathering) with:"
        '
        'UpdatesFAInAllOptionsBelowToolStripMenuItem
        '
        Me.UpdatesFAInAllOptionsBelowToolStripMenuItem.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.UpdatesFAInAllOptionsBelowToolStripMenuItem.Name = "UpdatesFAInAllOptionsBelowToolStripMenuItem"
        Me.UpdatesFAInAllOptionsBelowToolStripMenuItem.Size = New System.Drawing.Size(521, 22)
        Me.UpdatesFAInAllOptionsBelowToolStripMenuItem.Text = "Updates fA in all options below:"
        '
        'UpdateFAWfAToolStripMenuItem
        '
        Me.UpdateFAWfAToolStripMenuItem.Name = "UpdateFAWfAToolStripMenuItem"
        Me.UpdateFAWfAToolStripMenuItem.Size = New System.Drawing.Size(521, 22)
        Me.UpdateFAWfAToolStripMenuItem.Text = "fAW/fA (±10°)"
        '
        'UpdateFAw10fAWithAridCorrectionToolStripMenuItem
        '
        Me.UpdateFAw10fAWithAridCorrectionToolStripMenuItem.Name = "UpdateFAw10fAWithAridCorrectionToolStripMenuItem"
        Me.UpdateFAw10fAWithAridCorrectionToolStripMenuItem.Size = New System.Drawing.Size(521, 22)
        Me.UpdateFAw10fAWithAridCorrectionToolStripMenuItem.Text = "fAW/fA (±10° with Arid PANGEA correction)"
        '
        'FAWfA102023OnSCOTESEReconstructionToolStripMenuItem
        '
        Me.FAWfA102023OnSCOTESEReconstructionToolStripMenuItem.Name = "FAWfA102023OnSCOTESEReconstructionToolStripMenuItem"
        Me.FAWfA102023OnSCOTESEReconstructionToolStripMenuItem.Size = New System.Drawing.Size(521, 22)
        Me.FAWfA102023OnSCOTESEReconstructionToolStripMenuItem.Text = "fAW/fA (±10° plus 40-50°N/S) "
        '
        'FAWfA202310Plus4050NSWithAridPANGEACorrectionToolStripMenuItem
        '
        Me.FAWfA202310Plus4050NSWithAridPANGEACorrectionToolStripMenuItem.Name = "FAWfA202310Plus4050NSWithAridPANGEACorrectionToolStripMenuItem"
        Me.FAWfA202310Plus4050NSWithAridPANGEACorrectionToolStripMenuItem.Size = New System.Drawing.Size(521, 22)
        Me.FAWfA202310Plus4050NSWithAridPANGEACorrectionToolStripMenuItem.Text = "fAW/fA (±10° plus 40-50°N/S) with Arid PANGEA correction "
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(518, 6)
        '
        'FAw10fA2023OnSCOTESEReconstructionToolStripMenuItem
        '
        Me.FAw10fA2023OnSCOTESEReconstructionToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FAw10fA2023OnSCOTESEReconstructionToolStripMenuItem.Name = "FAw10fA2023OnSCOTESEReconstructionToolStripMenuItem"
        Me.FAw10fA2023OnSCOTESEReconstructionToolStripMenuItem.Size = New System.Drawing.Size(521, 22)
        Me.FAw10fA2023OnSCOTESEReconstructionToolStripMenuItem.Text = "fAW/fA (±10° on SCOTESE reconstruction)"
        '
        'FAw10fA2023OnSCOTESEReconstructionWithAridPangeaCorrectionToolStripMenuItem
        '
        Me.FAw10fA2023OnSCOTESEReconstructionWithAridPangeaCorrectionToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FAw10fA2023OnSCOTESEReconstructionWithAridPangeaCorrectionToolStripMenuItem.Name = "FAw10fA2023OnSCOTESEReconstructionWithAridPangeaCorrectionToolStripMenuItem"
        Me.FAw10fA2023OnSCOTESEReconstructionWithAridPangeaCorrectionToolStripMenuItem.Size = New System.Drawing.Size(521, 22)
        Me.FAw10fA2023OnSCOTESEReconstructionWithAridPangeaCorrectionToolStripMenuItem.Text = "fAW/fA (±10° on SCOTESE reconstruction with Arid Pangea correction)"
        '
        'FAw10fA2023OnMerdithReconstructionToolStripMenuItem
        '
        Me.FAw10fA2023OnMerdithReconstructionToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FAw10fA2023OnMerdithReconstructionToolStripMenuItem.Name = "FAw10fA2023OnMerdithReconstructionToolStripMenuItem"
        Me.FAw10fA2023OnMerdithReconstructionToolStripMenuItem.Size = New System.Drawing.Size(521, 22)
        Me.FAw10fA2023OnMerdithReconstructionToolStripMenuItem.Text = "fAW/fA (±10° on Merdith Reconstruction)"
        '
        'FAw10fA2023OnMerdithReconstructionWithAridPangeaCorrectionToolStripMenuItem
        '
        Me.FAw10fA2023OnMerdithReconstructionWithAridPangeaCorrectionToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FAw10fA2023OnMerdithReconstructionWithAridPangeaCorrectionToolStripMenuItem.Name = "FAw10fA2023OnMerdithReconstructionWithAridPangeaCorrectionToolStripMenuItem"
        Me.FAw10fA2023OnMerdithReconstructionWithAridPangeaCorrectionToolStripMenuItem.Size = New System.Drawing.Size(521, 22)
        Me.FAw10fA2023OnMerdithReconstructionWithAridPangeaCorrectionToolStripMenuItem.Text = "fAW/fA (±10° on Merdith reconstruction with Arid Pangea correction)"
        '
        'FAw10fAWith5SutureCorrection2023ToolStripMenuItem
        '
        Me.FAw10fAWith5SutureCorrection2023ToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ActiveBorder
        Me.FAw10fAWith5SutureCorrection2023ToolStripMenuItem.Name = "FAw10fAWith5SutureCorrection2023ToolStripMenuItem"
        Me.FAw10fAWith5SutureCorrection2023ToolStripMenuItem.Size = New System.Drawing.Size(521, 22)
        Me.FAw10fAWith5SutureCorrection2023ToolStripMenuItem.Text = "fAw10/fA (2023) with added Arc Exhumation"
        Me.FAw10fAWith5SutureCorrection2023ToolStripMenuItem.Visible = False
        '
        'UpdateFAw10fAAricCorrectionPALEOZOICArcExhumationToolStripMenuItem
        '
        Me.UpdateFAw10fAAricCorrectionPALEOZOICArcExhumationToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ActiveBorder
        Me.UpdateFAw10fAAricCorrectionPALEOZOICArcExhumationToolStripMenuItem.Name = "UpdateFAw10fAAricCorrectionPALEOZOICArcExhumationToolStripMenuItem"
        Me.UpdateFAw10fAAricCorrectionPALEOZOICArcExhumationToolStripMenuItem.Size = New System.Drawing.Size(521, 22)
        Me.UpdateFAw10fAAricCorrectionPALEOZOICArcExhumationToolStripMenuItem.Text = "fAw10/fA (2023)  with Arid Pangea correction and ONLY PALEOZOIC Arc Exhumation"
        Me.UpdateFAw10fAAricCorrectionPALEOZOICArcExhumationToolStripMenuItem.Visible = False
        '
        'UpdatefAw10fAWithAridCorrectionArcExhumationToolStripMenuItem
        '
        Me.UpdatefAw10fAWithAridCorrectionArcExhumationToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ActiveBorder
        Me.UpdatefAw10fAWithAridCorrectionArcExhumationToolStripMenuItem.Name = "UpdatefAw10fAWithAridCorrectionArcExhumationToolStripMenuItem"
        Me.UpdatefAw10fAWithAridCorrectionArcExhumationToolStripMenuItem.Size = New System.Drawing.Size(521, 22)
        Me.UpdatefAw10fAWithAridCorrectionArcExhumationToolStripMenuItem.Text = "fAw10/fA (2023)  with Arid Pangea correction and Arc Exhumation"
        Me.UpdatefAw10fAWithAridCorrectionArcExhumationToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(555, 6)
        '
        'SetWEATHERINGGodderisWEATHERINGBernerincludingGEOGToolStripMenuItem
        '
        Me.SetWEATHERINGGodderisWEATHERINGBernerincludingGEOGToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.SetWEATHERINGGodderisWEATHERINGBernerincludingGEOGToolStripMenuItem.Name = "SetWEATHERINGGodderisWEATHERINGBernerincludingGEOGToolStripMenuItem"
        Me.SetWEATHERINGGodderisWEATHERINGBernerincludingGEOGToolStripMenuItem.Size = New System.Drawing.Size(558, 22)
        Me.SetWEATHERINGGodderisWEATHERINGBernerincludingGEOGToolStripMenuItem.Text = "Replace WEATHERING 'Godderis' (Royer et al. 2014) with WEATHERING 'Berner' (Berne" & _
    "r 2008)"
        '
        'ChangeGEOGGodderisToGEOGBernerToolStripMenuItem
        '
        Me.ChangeGEOGGodderisToGEOGBernerToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ChangeGEOGGodderisToGEOGBernerToolStripMenuItem.Name = "ChangeGEOGGodderisToGEOGBernerToolStripMenuItem"
        Me.ChangeGEOGGodderisToGEOGBernerToolStripMenuItem.Size = New System.Drawing.Size(558, 22)
        Me.ChangeGEOGGodderisToGEOGBernerToolStripMenuItem.Text = "Replace GEOG_G ('Godderis') with GEOG 'Berner' [see Royer et al. 2014]"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(555, 6)
        '
        'UpdateD13CCarmerJarvis2020SrAndD34SSchachatEtAl2018ToolStripMenuItem
        '
        Me.UpdateD13CCarmerJarvis2020SrAndD34SSchachatEtAl2018ToolStripMenuItem.Name = "UpdateD13CCarmerJarvis2020SrAndD34SSchachatEtAl2018ToolStripMenuItem"
        Me.UpdateD13CCarmerJarvis2020SrAndD34SSchachatEtAl2018ToolStripMenuItem.Size = New System.Drawing.Size(558, 22)
        Me.UpdateD13CCarmerJarvis2020SrAndD34SSchachatEtAl2018ToolStripMenuItem.Text = "Update d13C (Carmer_Jarvis 2020)"
        '
        'UpdateD13CexperimentalToolStripMenuItem1
        '
        Me.UpdateD13CexperimentalToolStripMenuItem1.Enabled = False
        Me.UpdateD13CexperimentalToolStripMenuItem1.Name = "UpdateD13CexperimentalToolStripMenuItem1"
        Me.UpdateD13CexperimentalToolStripMenuItem1.Size = New System.Drawing.Size(558, 22)
        Me.UpdateD13CexperimentalToolStripMenuItem1.Text = "Update d13C (Carmer_Jarvis 2020) and Sr and d34S (Schachat et al. 2018)"
        Me.UpdateD13CexperimentalToolStripMenuItem1.Visible = False
        '
        'LibraryToolStripMenuItem
        '
        Me.LibraryToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RoyerEtAl2018ToolStripMenuItem, Me.ToolStripSeparator5, Me.MarcillyEtAl2021MOdel12ToolStripMenuItem, Me.MarcillyEtAl2021Model11ToolStripMenuItem, Me.ToolStripSeparator3, Me.MyOwnToolStripMenuItem, Me.LatestToolStripMenuItem})
        Me.LibraryToolStripMenuItem.Name = "LibraryToolStripMenuItem"
        Me.LibraryToolStripMenuItem.Size = New System.Drawing.Size(99, 22)
        Me.LibraryToolStripMenuItem.Text = "Restore System"
        '
        'RoyerEtAl2018ToolStripMenuItem
        '
        Me.RoyerEtAl2018ToolStripMenuItem.Name = "RoyerEtAl2018ToolStripMenuItem"
        Me.RoyerEtAl2018ToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.RoyerEtAl2018ToolStripMenuItem.Text = "Royer et al. (2014)"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(228, 6)
        '
        'MarcillyEtAl2021MOdel12ToolStripMenuItem
        '
        Me.MarcillyEtAl2021MOdel12ToolStripMenuItem.Name = "MarcillyEtAl2021MOdel12ToolStripMenuItem"
        Me.MarcillyEtAl2021MOdel12ToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.MarcillyEtAl2021MOdel12ToolStripMenuItem.Text = "Marcilly et al. (2021) Model 12"
        '
        'MarcillyEtAl2021Model11ToolStripMenuItem
        '
        Me.MarcillyEtAl2021Model11ToolStripMenuItem.Name = "MarcillyEtAl2021Model11ToolStripMenuItem"
        Me.MarcillyEtAl2021Model11ToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.MarcillyEtAl2021Model11ToolStripMenuItem.Text = "Marcilly et al. (2021) Model 11"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(228, 6)
        '
        'MyOwnToolStripMenuItem
        '
        Me.MyOwnToolStripMenuItem.Name = "MyOwnToolStripMenuItem"
        Me.MyOwnToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.MyOwnToolStripMenuItem.Text = "MyOwn"
        '
        'LatestToolStripMenuItem
        '
        Me.LatestToolStripMenuItem.Name = "LatestToolStripMenuItem"
        Me.LatestToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.LatestToolStripMenuItem.Text = "Latest Model (M12)"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(808, 54)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(172, 511)
        Me.ListBox1.TabIndex = 1
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(12, 31)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(63, 17)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Text = "Refresh"
        Me.CheckBox1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox1.ForeColor = System.Drawing.Color.Red
        Me.TextBox1.Location = New System.Drawing.Point(83, 29)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(614, 20)
        Me.TextBox1.TabIndex = 3
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(12, 54)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersWidth = 62
        Me.DataGridView1.Size = New System.Drawing.Size(685, 571)
        Me.DataGridView1.TabIndex = 4
        '
        'Chart1
        '
        Me.Chart1.Background.Color = System.Drawing.Color.White
        Me.Chart1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Chart1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        BoxHeaderOptions1.Background.Color = System.Drawing.Color.White
        BoxHeaderOptions1.Label.Alignment = System.Drawing.StringAlignment.Center
        BoxHeaderOptions1.Line.Color = System.Drawing.Color.Gray
        BoxHeaderOptions1.Shadow.Color = System.Drawing.Color.Transparent
        Annotation1.Background.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Annotation1.Background.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.EffectHorizontalCenter
        Annotation1.DynamicSize = True
        Annotation1.Header = BoxHeaderOptions1
        Annotation1.InteriorLine.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Annotation1.Line.Color = System.Drawing.Color.Gray
        Annotation1.Orientation = dotnetCHARTING.WinForms.Orientation.CenterCenter
        Annotation1.Padding = 2
        Annotation1.Shadow.Color = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Annotation1.Shadow.Depth = 1
        Annotation1.Shadow.ExpandBy = 2.0!
        Annotation1.Shadow.Visible = False
        Annotation1.Size = New System.Drawing.Size(496, 90)
        Annotation1.Visible = True
        Me.Chart1.Box = Annotation1
        Me.Chart1.ChartArea.Background.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Chart1.ChartArea.CornerTopLeft = dotnetCHARTING.WinForms.BoxCorner.Square
        Me.Chart1.ChartArea.DefaultElement.DefaultSubValue.Line.Color = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.Chart1.ChartArea.DefaultElement.DefaultSubValue.Visible = True
        Me.Chart1.ChartArea.DefaultElement.LegendEntry.DividerLine.Color = System.Drawing.Color.Empty
        Me.Chart1.ChartArea.InteriorLine.Color = System.Drawing.Color.LightGray
        Me.Chart1.ChartArea.Label.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Chart1.ChartArea.LegendBox.Background.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.Chart1.ChartArea.LegendBox.CornerBottomRight = dotnetCHARTING.WinForms.BoxCorner.Cut
        Me.Chart1.ChartArea.LegendBox.DefaultEntry.DividerLine.Color = System.Drawing.Color.Empty
        BoxHeaderOptions2.Background.Color = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        BoxHeaderOptions2.Background.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.EffectHorizontalCenter
        BoxHeaderOptions2.Label.Alignment = System.Drawing.StringAlignment.Center
        BoxHeaderOptions2.Label.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Bold)
        BoxHeaderOptions2.Line.Color = System.Drawing.Color.Gray
        BoxHeaderOptions2.Shadow.Color = System.Drawing.Color.Transparent
        Me.Chart1.ChartArea.LegendBox.Header = BoxHeaderOptions2
        Me.Chart1.ChartArea.LegendBox.HeaderEntry.DividerLine.Color = System.Drawing.Color.Gray
        Me.Chart1.ChartArea.LegendBox.HeaderEntry.Name = "Name"
        Me.Chart1.ChartArea.LegendBox.HeaderEntry.SortOrder = -1
        Me.Chart1.ChartArea.LegendBox.HeaderEntry.Value = "Value"
        Me.Chart1.ChartArea.LegendBox.HeaderEntry.Visible = False
        Me.Chart1.ChartArea.LegendBox.InteriorLine.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Chart1.ChartArea.LegendBox.LabelStyle.Font = New System.Drawing.Font("Trebuchet MS", 8.0!)
        Me.Chart1.ChartArea.LegendBox.Line.Color = System.Drawing.Color.Gray
        Me.Chart1.ChartArea.LegendBox.Padding = 4
        Me.Chart1.ChartArea.LegendBox.Position = dotnetCHARTING.WinForms.LegendBoxPosition.BottomRight
        Me.Chart1.ChartArea.LegendBox.Shadow.ExpandBy = 2.0!
        Me.Chart1.ChartArea.LegendBox.Visible = True
        Me.Chart1.ChartArea.Line.Color = System.Drawing.Color.Gray
        Me.Chart1.ChartArea.Shadow.Color = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Chart1.ChartArea.Shadow.Depth = 1
        Me.Chart1.ChartArea.Shadow.ExpandBy = 2.0!
        Me.Chart1.ChartArea.StartDateOfYear = New Date(0L)
        Me.Chart1.ChartArea.TitleBox.Background.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(219, Byte), Integer))
        BoxHeaderOptions3.Background.Color = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        BoxHeaderOptions3.Background.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.EffectHorizontalCenter
        BoxHeaderOptions3.Label.Alignment = System.Drawing.StringAlignment.Center
        BoxHeaderOptions3.Label.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Bold)
        BoxHeaderOptions3.Line.Color = System.Drawing.Color.Gray
        BoxHeaderOptions3.Shadow.Color = System.Drawing.Color.Transparent
        Me.Chart1.ChartArea.TitleBox.Header = BoxHeaderOptions3
        Me.Chart1.ChartArea.TitleBox.InteriorLine.Color = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Chart1.ChartArea.TitleBox.Label.Color = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.Chart1.ChartArea.TitleBox.Label.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Chart1.ChartArea.TitleBox.Line.Color = System.Drawing.Color.Gray
        Me.Chart1.ChartArea.TitleBox.Shadow.ExpandBy = 2.0!
        Me.Chart1.ChartArea.TitleBox.Visible = True
        Me.Chart1.ChartArea.XAxis.DefaultTick.GridLine.Color = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Chart1.ChartArea.XAxis.DefaultTick.Line.Length = 3
        Me.Chart1.ChartArea.XAxis.MinorTimeIntervalAdvanced.Start = New Date(0L)
        Me.Chart1.ChartArea.XAxis.MinorTimeIntervalAdvanced.Unit = dotnetCHARTING.WinForms.TimeInterval.Undefined
        Me.Chart1.ChartArea.XAxis.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Years
        Me.Chart1.ChartArea.XAxis.TimeIntervalAdvanced.Start = New Date(0L)
        Me.Chart1.ChartArea.XAxis.TimeIntervalAdvanced.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Me.Chart1.ChartArea.XAxis.TimeIntervalAdvanced.Unit = dotnetCHARTING.WinForms.TimeInterval.Years
        Me.Chart1.ChartArea.XAxis.ZeroTick.GridLine.Color = System.Drawing.Color.Red
        Me.Chart1.ChartArea.XAxis.ZeroTick.Line.Length = 3
        Me.Chart1.ChartArea.YAxis.DefaultTick.GridLine.Color = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Chart1.ChartArea.YAxis.DefaultTick.Line.Length = 3
        Me.Chart1.ChartArea.YAxis.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Years
        Me.Chart1.ChartArea.YAxis.TimeIntervalAdvanced.Start = New Date(0L)
        Me.Chart1.ChartArea.YAxis.TimeIntervalAdvanced.TimeSpan = System.TimeSpan.Parse("00:00:00")
        Me.Chart1.ChartArea.YAxis.TimeIntervalAdvanced.Unit = dotnetCHARTING.WinForms.TimeInterval.Years
        Me.Chart1.ChartArea.YAxis.ZeroTick.GridLine.Color = System.Drawing.Color.Red
        Me.Chart1.ChartArea.YAxis.ZeroTick.Line.Length = 3
        Me.Chart1.DataGrid = Nothing
        Me.Chart1.DefaultElement.DefaultSubValue.Visible = True
        Me.Chart1.DefaultElement.LegendEntry.DividerLine.Color = System.Drawing.Color.Empty
        Me.Chart1.DefaultShadow.ExpandBy = 2.0!
        Me.Chart1.LegacyMode = False
        Me.Chart1.Location = New System.Drawing.Point(12, 55)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.NoDataLabel.Text = "No Data"
        Me.Chart1.Size = New System.Drawing.Size(497, 91)
        Me.Chart1.StartDateOfYear = New Date(0L)
        Me.Chart1.TabIndex = 10
        Me.Chart1.TempDirectory = "C:\Users\evtaza\AppData\Local\Temp\"
        Me.Chart1.View3D = View3D1
        '
        'GeoCarbIn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1118, 682)
        Me.Controls.Add(Me.Chart1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "GeoCarbIn"
        Me.Text = "GEOCARB_NET2023  (INPUT PARAMETERS)"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents OrganiseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveInputFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DrawToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LibraryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RoyerEtAl2018ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MarcillyEtAl2021MOdel12ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarcillyEtAl2021Model11ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeEntireColumnsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeGEOGGodderisToGEOGBernerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MyOwnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AUTOTESTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetWEATHERINGGodderisWEATHERINGBernerincludingGEOGToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LatestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Chart1 As dotnetCHARTING.WinForms.Chart
    Friend WithEvents WeatheringParametersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateFAWfAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateFAw10fAWithAridCorrectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FAw10fAWith5SutureCorrection2023ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdatefAw10fAWithAridCorrectionArcExhumationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateFAw10fAAricCorrectionPALEOZOICArcExhumationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetPlateTectonicDegassingParameterfSRToToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CEEDSubductionFlux500MaZrTo570MaNEWToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubductionFluxCalculatedFromMerdithEtAl2021ModelNEWToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScaledNormalizedZirconFrequencyMarcillyEtAl2021ModelM11ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubductionFlux0360MaAndScalednormalizedZirconFrequency370579MaMarcillyEtAl2021Model2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FAw10fA2023OnSCOTESEReconstructionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FAw10fA2023OnMerdithReconstructionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FAw10fA2023OnSCOTESEReconstructionWithAridPangeaCorrectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FAw10fA2023OnMerdithReconstructionWithAridPangeaCorrectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FAWfA102023OnSCOTESEReconstructionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FAWfA202310Plus4050NSWithAridPANGEACorrectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateD13CexperimentalToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveScreenAsBITMAPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateD13CCarmerJarvis2020SrAndD34SSchachatEtAl2018ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdatesFAInAllOptionsBelowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
