#Region " Imports "

Imports CristalChart
Imports System.IO
Imports System.Xml
Imports System.Xml.XPath
Imports System.Drawing.Drawing2D

#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Forms Designer generated code "
    'NOTE: Do not change the contents of this region using the code editor.
    '      Only use the form designer.

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.dg = New System.Windows.Forms.DataGrid
        Me.fraLegend = New System.Windows.Forms.GroupBox
        Me.lstEmployee = New System.Windows.Forms.ListBox
        Me.mnuMain = New System.Windows.Forms.MainMenu
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuFSave = New System.Windows.Forms.MenuItem
        Me.mnuFLoad = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuFExit = New System.Windows.Forms.MenuItem
        Me.mnuView = New System.Windows.Forms.MenuItem
        Me.mnuVFullScreen = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuVBase = New System.Windows.Forms.MenuItem
        Me.mnuVBaseVisible = New System.Windows.Forms.MenuItem
        Me.MenuItem18 = New System.Windows.Forms.MenuItem
        Me.mnuVBaseColor = New System.Windows.Forms.MenuItem
        Me.mnuVBaseOpacity = New System.Windows.Forms.MenuItem
        Me.mnuVBaseOpacity0 = New System.Windows.Forms.MenuItem
        Me.mnuVBaseOpacity128 = New System.Windows.Forms.MenuItem
        Me.mnuVBaseOpacity255 = New System.Windows.Forms.MenuItem
        Me.mnuVBaseRim = New System.Windows.Forms.MenuItem
        Me.mnuVBaseRimHeight = New System.Windows.Forms.MenuItem
        Me.mnuVBaseRimHeight10 = New System.Windows.Forms.MenuItem
        Me.mnuVBaseRimHeight20 = New System.Windows.Forms.MenuItem
        Me.mnuVBaseRimHeight30 = New System.Windows.Forms.MenuItem
        Me.mnuVBaseRimHeight40 = New System.Windows.Forms.MenuItem
        Me.mnuVBaseRimHeight50 = New System.Windows.Forms.MenuItem
        Me.mnuVBaseRimHeight100 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.mnuChartScale = New System.Windows.Forms.MenuItem
        Me.mnuVScaleVisible = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.mnuVChartScaleValue = New System.Windows.Forms.MenuItem
        Me.mnuVChartScaleValue100 = New System.Windows.Forms.MenuItem
        Me.mnuVChartScaleValue200 = New System.Windows.Forms.MenuItem
        Me.mnuVChartScaleValue500 = New System.Windows.Forms.MenuItem
        Me.mnuVChartScaleValue750 = New System.Windows.Forms.MenuItem
        Me.mnuVChartScaleValue1000 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.mnuVScaleMode = New System.Windows.Forms.MenuItem
        Me.mnuVScaleModePct = New System.Windows.Forms.MenuItem
        Me.mnuVScaleModeVal = New System.Windows.Forms.MenuItem
        Me.MenuItem17 = New System.Windows.Forms.MenuItem
        Me.mnuVScaleOnTop = New System.Windows.Forms.MenuItem
        Me.mnuVScaleColor = New System.Windows.Forms.MenuItem
        Me.mnuVScaleWidth = New System.Windows.Forms.MenuItem
        Me.mnuVScaleWidth1 = New System.Windows.Forms.MenuItem
        Me.mnuVScaleWidth2 = New System.Windows.Forms.MenuItem
        Me.mnuVScaleWidth3 = New System.Windows.Forms.MenuItem
        Me.mnuVScaleStyle = New System.Windows.Forms.MenuItem
        Me.mnuVScaleStyleSolid = New System.Windows.Forms.MenuItem
        Me.mnuVScaleStyleDot = New System.Windows.Forms.MenuItem
        Me.mnuVScaleStyleDash = New System.Windows.Forms.MenuItem
        Me.mnuVScaleOpacity = New System.Windows.Forms.MenuItem
        Me.mnuVScaleOpacity0 = New System.Windows.Forms.MenuItem
        Me.mnuVScaleOpacity128 = New System.Windows.Forms.MenuItem
        Me.mnuVScaleOpacity255 = New System.Windows.Forms.MenuItem
        Me.mnuVScaleText = New System.Windows.Forms.MenuItem
        Me.mnuVScaleTextVisible = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.mnuVScaleTextOnTop = New System.Windows.Forms.MenuItem
        Me.mnuVScaleTextColor = New System.Windows.Forms.MenuItem
        Me.mnuVScaleTextOpacity = New System.Windows.Forms.MenuItem
        Me.mnuVScaleTextOpacity0 = New System.Windows.Forms.MenuItem
        Me.mnuVScaleTextOpacity128 = New System.Windows.Forms.MenuItem
        Me.mnuVScaleTextOpacity255 = New System.Windows.Forms.MenuItem
        Me.mnuVScaleTextFont = New System.Windows.Forms.MenuItem
        Me.mnuVChartLines = New System.Windows.Forms.MenuItem
        Me.mnuVLinesVisible = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.mnuVLinesOnTop = New System.Windows.Forms.MenuItem
        Me.mnuVLinesColor = New System.Windows.Forms.MenuItem
        Me.mnuVLinesWidth = New System.Windows.Forms.MenuItem
        Me.mnuVLinesWidth1 = New System.Windows.Forms.MenuItem
        Me.mnuVLinesWidth2 = New System.Windows.Forms.MenuItem
        Me.mnuVLinesWidth3 = New System.Windows.Forms.MenuItem
        Me.mnuVLinesStyle = New System.Windows.Forms.MenuItem
        Me.mnuVLinesStyleSolid = New System.Windows.Forms.MenuItem
        Me.mnuVLinesStyleDot = New System.Windows.Forms.MenuItem
        Me.mnuVLinesStyleDash = New System.Windows.Forms.MenuItem
        Me.mnuVLinesOpcacity = New System.Windows.Forms.MenuItem
        Me.mnuVLinesOpacity0 = New System.Windows.Forms.MenuItem
        Me.mnuVLinesOpacity128 = New System.Windows.Forms.MenuItem
        Me.mnuVLinesOpacity255 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.mnuVSlices = New System.Windows.Forms.MenuItem
        Me.mnuVSlicesHighlight = New System.Windows.Forms.MenuItem
        Me.mnuVSlicesHighlightColor = New System.Windows.Forms.MenuItem
        Me.mnuVSlicesHighlightWidth = New System.Windows.Forms.MenuItem
        Me.mnuVSlicesHighlightWidth1 = New System.Windows.Forms.MenuItem
        Me.mnuVSlicesHighlightWidth2 = New System.Windows.Forms.MenuItem
        Me.mnuVSlicesHighlightWidth3 = New System.Windows.Forms.MenuItem
        Me.mnuVSlicesHighlightStyle = New System.Windows.Forms.MenuItem
        Me.mnuVSlicesHighlightStyleSolid = New System.Windows.Forms.MenuItem
        Me.mnuVSlicesHighlightStyleDot = New System.Windows.Forms.MenuItem
        Me.mnuVSlicesHighlightStyleDash = New System.Windows.Forms.MenuItem
        Me.mnuVSlicesHighlightOpacity = New System.Windows.Forms.MenuItem
        Me.mnuVSlicesHighlightOpacity0 = New System.Windows.Forms.MenuItem
        Me.mnuVSlicesHighlightOpacity128 = New System.Windows.Forms.MenuItem
        Me.mnuVSlicesHighlightOpacity255 = New System.Windows.Forms.MenuItem
        Me.MenuItem24 = New System.Windows.Forms.MenuItem
        Me.mnuVLayers = New System.Windows.Forms.MenuItem
        Me.mnuVLayersHighlight = New System.Windows.Forms.MenuItem
        Me.mnuVLayersHighlightColor = New System.Windows.Forms.MenuItem
        Me.mnuVLayersHighlightWidth = New System.Windows.Forms.MenuItem
        Me.mnuVLayersHighlightWidth1 = New System.Windows.Forms.MenuItem
        Me.mnuVLayersHighlightWidth2 = New System.Windows.Forms.MenuItem
        Me.mnuVLayersHighlightWidth3 = New System.Windows.Forms.MenuItem
        Me.mnuVLayersHighlightStyle = New System.Windows.Forms.MenuItem
        Me.mnuVLayersHighlightStyleSolid = New System.Windows.Forms.MenuItem
        Me.mnuVLayersHighlightStyleDot = New System.Windows.Forms.MenuItem
        Me.mnuVLayersHighlightStyleDash = New System.Windows.Forms.MenuItem
        Me.mnuVLayersHighlightOpacity = New System.Windows.Forms.MenuItem
        Me.mnuVLayersHighlightOpacity0 = New System.Windows.Forms.MenuItem
        Me.mnuVLayersHighlightOpacity128 = New System.Windows.Forms.MenuItem
        Me.mnuVLayersHighlightOpacity255 = New System.Windows.Forms.MenuItem
        Me.mnuVLayersHighlightStyles = New System.Windows.Forms.MenuItem
        Me.mnuVLayersHighlightStylesAllData = New System.Windows.Forms.MenuItem
        Me.mnuVLayersHighlightStylesVisibleData = New System.Windows.Forms.MenuItem
        Me.MenuItem25 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChart = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartVisible = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.mnuItem31 = New System.Windows.Forms.MenuItem
        Me.MenuItem26 = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MenuItem27 = New System.Windows.Forms.MenuItem
        Me.MenuItem21 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartRaisedDepth = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartRaisedDepth0 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartRaisedDepth5 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartRaisedDepth10 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartDepressedDepth = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartDepressedDepth0 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartDepressedDepth5 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartDepressedDepth10 = New System.Windows.Forms.MenuItem
        Me.MenuItem19 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartHighlight = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartHighlightColor = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartHighlightWidth = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartHighlightWidth1 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartHighlightWidth2 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartHighlightWidth3 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartHighlightStyle = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartHighlightStyleSolid = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartHighlightStyleDot = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartHighlightStyleDash = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartHighlightOpacity = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartHighlightOpacity0 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartHighlightOpacity128 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartHighlightOpacity255 = New System.Windows.Forms.MenuItem
        Me.MenuItem22 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartGradient = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartGradientStartColor = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartGradientStartOpacity = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartGradientStartOpacity0 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartGradientStartOpacity128 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartGradientStartOpacity255 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartGradientEndColor = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartGradientEndOpacity = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartGradientEndOpacity0 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartGradientEndOpacity128 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartGradientEndOpacity255 = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartFocal = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartFocalBorder = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartFocalBorderVisible = New System.Windows.Forms.MenuItem
        Me.MenuItem20 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartFocalBorderColor = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartFocalBorderWidth = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartFocalBorderWidth1 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartFocalBorderWidth2 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartFocalBorderWidth3 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartFocalBorderStyle = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartFocalBorderStyleSolid = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartFocalBorderStyleDot = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartFocalBorderStyleDash = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartFocalBorderOpacity = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartFocalBorderOpacity0 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartFocalBorderOpacity128 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartFocalBorderOpacity255 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartFocalGradient = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartFocalGradientStartColor = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartFocalGradientStartOpacity = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartFocalGradientStartOpacity0 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartFocalGradientStartOpacity128 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartFocalGradientStartOpacity255 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartFocalGradientEndColor = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartFocalGradientEndOpacity = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartFocalGradientEndOpacity0 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartFocalGradientEndOpacity128 = New System.Windows.Forms.MenuItem
        Me.mnuVSubChartFocalGradientEndOpacity255 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuVAggChart = New System.Windows.Forms.MenuItem
        Me.mnuVAggVisible = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.mnuVAggMode = New System.Windows.Forms.MenuItem
        Me.mnuVAggModeAll = New System.Windows.Forms.MenuItem
        Me.mnuVAggModeSubCharts = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.mnuVAggRaised = New System.Windows.Forms.MenuItem
        Me.mnuVAggRaised0 = New System.Windows.Forms.MenuItem
        Me.mnuVAggRaised15 = New System.Windows.Forms.MenuItem
        Me.mnuVAggRaised30 = New System.Windows.Forms.MenuItem
        Me.mnuVAggDepress = New System.Windows.Forms.MenuItem
        Me.mnuVAggDepress0 = New System.Windows.Forms.MenuItem
        Me.mnuVAggDepress15 = New System.Windows.Forms.MenuItem
        Me.mnuVAggDepress30 = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.mnuVAggHighlight = New System.Windows.Forms.MenuItem
        Me.mnuVAggHighlightColor = New System.Windows.Forms.MenuItem
        Me.mnuVAggHighlightWidth = New System.Windows.Forms.MenuItem
        Me.mnuVAggHighlightWidth1 = New System.Windows.Forms.MenuItem
        Me.mnuVAggHighlightWidth2 = New System.Windows.Forms.MenuItem
        Me.mnuVAggHighlightWidth3 = New System.Windows.Forms.MenuItem
        Me.mnuVAggHighlightStyle = New System.Windows.Forms.MenuItem
        Me.mnuVAggHighlightStyleSolid = New System.Windows.Forms.MenuItem
        Me.mnuVAggHighlightStyleDot = New System.Windows.Forms.MenuItem
        Me.mnuVAggHighlightStyleDash = New System.Windows.Forms.MenuItem
        Me.mnuVAggHighlightOpacity = New System.Windows.Forms.MenuItem
        Me.mnuVAggHighlightOpacity0 = New System.Windows.Forms.MenuItem
        Me.mnuVAggHighlightOpacity128 = New System.Windows.Forms.MenuItem
        Me.mnuVAggHighlightOpacity255 = New System.Windows.Forms.MenuItem
        Me.MenuItem29 = New System.Windows.Forms.MenuItem
        Me.mnuVAggGradient = New System.Windows.Forms.MenuItem
        Me.mnuVAggGradientStartColor = New System.Windows.Forms.MenuItem
        Me.mnuVAggGradientStartOpacity = New System.Windows.Forms.MenuItem
        Me.mnuVAggGradientStartOpacity0 = New System.Windows.Forms.MenuItem
        Me.mnuVAggGradientStartOpacity128 = New System.Windows.Forms.MenuItem
        Me.mnuVAggGradientStartOpacity255 = New System.Windows.Forms.MenuItem
        Me.mnuVAggGradientEndColor = New System.Windows.Forms.MenuItem
        Me.mnuVAggGradientEndOpacity = New System.Windows.Forms.MenuItem
        Me.mnuVAggGradientEndOpacity0 = New System.Windows.Forms.MenuItem
        Me.mnuVAggGradientEndOpacity128 = New System.Windows.Forms.MenuItem
        Me.mnuVAggGradientEndOpacity255 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.mnuVLight = New System.Windows.Forms.MenuItem
        Me.mnuVLSource = New System.Windows.Forms.MenuItem
        Me.mnuVLdeg0 = New System.Windows.Forms.MenuItem
        Me.mnuVLDeg90 = New System.Windows.Forms.MenuItem
        Me.mnuVLdeg180 = New System.Windows.Forms.MenuItem
        Me.mnuVLdeg270 = New System.Windows.Forms.MenuItem
        Me.mnuVLColor = New System.Windows.Forms.MenuItem
        Me.mnuVLIntensity = New System.Windows.Forms.MenuItem
        Me.mnuVLIntensity0 = New System.Windows.Forms.MenuItem
        Me.mnuVLIntensity128 = New System.Windows.Forms.MenuItem
        Me.mnuVLIntensity255 = New System.Windows.Forms.MenuItem
        Me.mnuVShadColor = New System.Windows.Forms.MenuItem
        Me.mnuVShadIntensity = New System.Windows.Forms.MenuItem
        Me.mnuVShadIntensity0 = New System.Windows.Forms.MenuItem
        Me.mnuVShadIntensity128 = New System.Windows.Forms.MenuItem
        Me.mnuVShadIntensity255 = New System.Windows.Forms.MenuItem
        Me.MenuItem32 = New System.Windows.Forms.MenuItem
        Me.mnuVHeader = New System.Windows.Forms.MenuItem
        Me.mnuVHeaderVisible = New System.Windows.Forms.MenuItem
        Me.MenuItem23 = New System.Windows.Forms.MenuItem
        Me.mnuVHeaderColor = New System.Windows.Forms.MenuItem
        Me.mnuVHeaderOpacity = New System.Windows.Forms.MenuItem
        Me.mnuVHeaderOpacity0 = New System.Windows.Forms.MenuItem
        Me.mnuVHeaderOpacity128 = New System.Windows.Forms.MenuItem
        Me.mnuVHeaderOpacity255 = New System.Windows.Forms.MenuItem
        Me.mnuVHeaderFont = New System.Windows.Forms.MenuItem
        Me.mnuVFooter = New System.Windows.Forms.MenuItem
        Me.mnuVFooterVisible = New System.Windows.Forms.MenuItem
        Me.MenuItem34 = New System.Windows.Forms.MenuItem
        Me.mnuVFooterColor = New System.Windows.Forms.MenuItem
        Me.mnuVFooterOpacity = New System.Windows.Forms.MenuItem
        Me.mnuVFooterOpacity0 = New System.Windows.Forms.MenuItem
        Me.mnuVFooterOpacity128 = New System.Windows.Forms.MenuItem
        Me.mnuVFooterOpacity255 = New System.Windows.Forms.MenuItem
        Me.mnuVFooterFont = New System.Windows.Forms.MenuItem
        Me.MenuItem28 = New System.Windows.Forms.MenuItem
        Me.mnuVEventsWindow = New System.Windows.Forms.MenuItem
        Me.mnuTools = New System.Windows.Forms.MenuItem
        Me.mnuTMoveBackward = New System.Windows.Forms.MenuItem
        Me.mnuTMoveBack = New System.Windows.Forms.MenuItem
        Me.mnuTMoveForward = New System.Windows.Forms.MenuItem
        Me.mnuTMoveFront = New System.Windows.Forms.MenuItem
        Me.mnuUtility = New System.Windows.Forms.MenuItem
        Me.mnuURotateLight = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.mnuHAbout = New System.Windows.Forms.MenuItem
        Me.mnuHContents = New System.Windows.Forms.MenuItem
        Me.mnuHFlash = New System.Windows.Forms.MenuItem
        Me.mnuHFDDownload = New System.Windows.Forms.MenuItem
        Me.MenuItem33 = New System.Windows.Forms.MenuItem
        Me.mnuHFDOverview = New System.Windows.Forms.MenuItem
        Me.MenuItem30 = New System.Windows.Forms.MenuItem
        Me.mnuHWeb = New System.Windows.Forms.MenuItem
        Me.mnuHPurchase = New System.Windows.Forms.MenuItem
        Me.mnuHRegister = New System.Windows.Forms.MenuItem
        Me.fraCategory = New System.Windows.Forms.GroupBox
        Me.cboCategory = New System.Windows.Forms.ComboBox
        Me.openDlg = New System.Windows.Forms.OpenFileDialog
        Me.saveDlg = New System.Windows.Forms.SaveFileDialog
        Me.fontDlg = New System.Windows.Forms.FontDialog
        Me.colorDlg = New System.Windows.Forms.ColorDialog
        Me.timUtil = New System.Windows.Forms.Timer(Me.components)
        Me.fraDetail = New System.Windows.Forms.GroupBox
        Me.lblVal = New System.Windows.Forms.Label
        Me.lblPct = New System.Windows.Forms.Label
        Me.lblCaptionVal = New System.Windows.Forms.Label
        Me.lblCaptionPct = New System.Windows.Forms.Label
        Me.GhChart1 = New CristalChart.ghChart
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraLegend.SuspendLayout()
        Me.fraCategory.SuspendLayout()
        Me.fraDetail.SuspendLayout()
        Me.SuspendLayout()
        '
        'dg
        '
        Me.dg.DataMember = ""
        Me.dg.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dg.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dg.Location = New System.Drawing.Point(0, 345)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        Me.dg.Size = New System.Drawing.Size(528, 184)
        Me.dg.TabIndex = 1
        '
        'fraLegend
        '
        Me.fraLegend.Controls.Add(Me.lstEmployee)
        Me.fraLegend.Location = New System.Drawing.Point(352, 8)
        Me.fraLegend.Name = "fraLegend"
        Me.fraLegend.Size = New System.Drawing.Size(168, 176)
        Me.fraLegend.TabIndex = 4
        Me.fraLegend.TabStop = False
        Me.fraLegend.Text = "Employees (Layers)"
        '
        'lstEmployee
        '
        Me.lstEmployee.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.lstEmployee.Location = New System.Drawing.Point(8, 24)
        Me.lstEmployee.Name = "lstEmployee"
        Me.lstEmployee.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstEmployee.Size = New System.Drawing.Size(152, 144)
        Me.lstEmployee.TabIndex = 0
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuView, Me.mnuTools, Me.mnuUtility, Me.mnuHelp})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFSave, Me.mnuFLoad, Me.MenuItem1, Me.mnuFExit})
        Me.mnuFile.Text = "&File"
        '
        'mnuFSave
        '
        Me.mnuFSave.Index = 0
        Me.mnuFSave.Text = "&Save Chart to XML..."
        '
        'mnuFLoad
        '
        Me.mnuFLoad.Index = 1
        Me.mnuFLoad.Text = "&Load Chart from XML..."
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 2
        Me.MenuItem1.Text = "-"
        '
        'mnuFExit
        '
        Me.mnuFExit.Index = 3
        Me.mnuFExit.Text = "E&xit"
        '
        'mnuView
        '
        Me.mnuView.Index = 1
        Me.mnuView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVFullScreen, Me.MenuItem2, Me.mnuVBase, Me.MenuItem4, Me.mnuChartScale, Me.mnuVScaleText, Me.mnuVChartLines, Me.MenuItem10, Me.mnuVSlices, Me.MenuItem24, Me.mnuVLayers, Me.MenuItem25, Me.mnuVSubChart, Me.MenuItem3, Me.mnuVAggChart, Me.MenuItem9, Me.mnuVLight, Me.MenuItem32, Me.mnuVHeader, Me.mnuVFooter, Me.MenuItem28, Me.mnuVEventsWindow})
        Me.mnuView.Text = "&View"
        '
        'mnuVFullScreen
        '
        Me.mnuVFullScreen.Index = 0
        Me.mnuVFullScreen.Text = "FullScreen"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "-"
        '
        'mnuVBase
        '
        Me.mnuVBase.Index = 2
        Me.mnuVBase.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVBaseVisible, Me.MenuItem18, Me.mnuVBaseColor, Me.mnuVBaseOpacity, Me.mnuVBaseRim})
        Me.mnuVBase.Text = "Base"
        '
        'mnuVBaseVisible
        '
        Me.mnuVBaseVisible.Checked = True
        Me.mnuVBaseVisible.Index = 0
        Me.mnuVBaseVisible.Text = "Visible"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 1
        Me.MenuItem18.Text = "-"
        '
        'mnuVBaseColor
        '
        Me.mnuVBaseColor.Index = 2
        Me.mnuVBaseColor.Text = "Color..."
        '
        'mnuVBaseOpacity
        '
        Me.mnuVBaseOpacity.Index = 3
        Me.mnuVBaseOpacity.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVBaseOpacity0, Me.mnuVBaseOpacity128, Me.mnuVBaseOpacity255})
        Me.mnuVBaseOpacity.Text = "Opacity"
        '
        'mnuVBaseOpacity0
        '
        Me.mnuVBaseOpacity0.Index = 0
        Me.mnuVBaseOpacity0.Text = "0"
        '
        'mnuVBaseOpacity128
        '
        Me.mnuVBaseOpacity128.Checked = True
        Me.mnuVBaseOpacity128.Index = 1
        Me.mnuVBaseOpacity128.Text = "128"
        '
        'mnuVBaseOpacity255
        '
        Me.mnuVBaseOpacity255.Index = 2
        Me.mnuVBaseOpacity255.Text = "255"
        '
        'mnuVBaseRim
        '
        Me.mnuVBaseRim.Index = 4
        Me.mnuVBaseRim.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVBaseRimHeight})
        Me.mnuVBaseRim.Text = "Rim"
        '
        'mnuVBaseRimHeight
        '
        Me.mnuVBaseRimHeight.Index = 0
        Me.mnuVBaseRimHeight.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVBaseRimHeight10, Me.mnuVBaseRimHeight20, Me.mnuVBaseRimHeight30, Me.mnuVBaseRimHeight40, Me.mnuVBaseRimHeight50, Me.mnuVBaseRimHeight100})
        Me.mnuVBaseRimHeight.Text = "Height"
        '
        'mnuVBaseRimHeight10
        '
        Me.mnuVBaseRimHeight10.Index = 0
        Me.mnuVBaseRimHeight10.Text = "10"
        '
        'mnuVBaseRimHeight20
        '
        Me.mnuVBaseRimHeight20.Index = 1
        Me.mnuVBaseRimHeight20.Text = "20"
        '
        'mnuVBaseRimHeight30
        '
        Me.mnuVBaseRimHeight30.Checked = True
        Me.mnuVBaseRimHeight30.Index = 2
        Me.mnuVBaseRimHeight30.Text = "30"
        '
        'mnuVBaseRimHeight40
        '
        Me.mnuVBaseRimHeight40.Index = 3
        Me.mnuVBaseRimHeight40.Text = "40"
        '
        'mnuVBaseRimHeight50
        '
        Me.mnuVBaseRimHeight50.Index = 4
        Me.mnuVBaseRimHeight50.Text = "50"
        '
        'mnuVBaseRimHeight100
        '
        Me.mnuVBaseRimHeight100.Index = 5
        Me.mnuVBaseRimHeight100.Text = "100"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 3
        Me.MenuItem4.Text = "-"
        '
        'mnuChartScale
        '
        Me.mnuChartScale.Index = 4
        Me.mnuChartScale.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVScaleVisible, Me.MenuItem7, Me.mnuVChartScaleValue, Me.MenuItem5, Me.mnuVScaleMode, Me.MenuItem17, Me.mnuVScaleOnTop, Me.mnuVScaleColor, Me.mnuVScaleWidth, Me.mnuVScaleStyle, Me.mnuVScaleOpacity})
        Me.mnuChartScale.Text = "Chart Scale"
        '
        'mnuVScaleVisible
        '
        Me.mnuVScaleVisible.Checked = True
        Me.mnuVScaleVisible.Index = 0
        Me.mnuVScaleVisible.Text = "Visible"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Text = "-"
        '
        'mnuVChartScaleValue
        '
        Me.mnuVChartScaleValue.Index = 2
        Me.mnuVChartScaleValue.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVChartScaleValue100, Me.mnuVChartScaleValue200, Me.mnuVChartScaleValue500, Me.mnuVChartScaleValue750, Me.mnuVChartScaleValue1000})
        Me.mnuVChartScaleValue.Text = "Value"
        '
        'mnuVChartScaleValue100
        '
        Me.mnuVChartScaleValue100.Index = 0
        Me.mnuVChartScaleValue100.Text = "$100"
        '
        'mnuVChartScaleValue200
        '
        Me.mnuVChartScaleValue200.Index = 1
        Me.mnuVChartScaleValue200.Text = "$200"
        '
        'mnuVChartScaleValue500
        '
        Me.mnuVChartScaleValue500.Checked = True
        Me.mnuVChartScaleValue500.Index = 2
        Me.mnuVChartScaleValue500.Text = "$500"
        '
        'mnuVChartScaleValue750
        '
        Me.mnuVChartScaleValue750.Index = 3
        Me.mnuVChartScaleValue750.Text = "$750"
        '
        'mnuVChartScaleValue1000
        '
        Me.mnuVChartScaleValue1000.Index = 4
        Me.mnuVChartScaleValue1000.Text = "$1000"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 3
        Me.MenuItem5.Text = "-"
        '
        'mnuVScaleMode
        '
        Me.mnuVScaleMode.Index = 4
        Me.mnuVScaleMode.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVScaleModePct, Me.mnuVScaleModeVal})
        Me.mnuVScaleMode.Text = "Mode"
        '
        'mnuVScaleModePct
        '
        Me.mnuVScaleModePct.Index = 0
        Me.mnuVScaleModePct.Text = "Percent"
        '
        'mnuVScaleModeVal
        '
        Me.mnuVScaleModeVal.Checked = True
        Me.mnuVScaleModeVal.Index = 1
        Me.mnuVScaleModeVal.Text = "Value"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 5
        Me.MenuItem17.Text = "-"
        '
        'mnuVScaleOnTop
        '
        Me.mnuVScaleOnTop.Index = 6
        Me.mnuVScaleOnTop.Text = "On Top"
        '
        'mnuVScaleColor
        '
        Me.mnuVScaleColor.Index = 7
        Me.mnuVScaleColor.Text = "Color..."
        '
        'mnuVScaleWidth
        '
        Me.mnuVScaleWidth.Index = 8
        Me.mnuVScaleWidth.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVScaleWidth1, Me.mnuVScaleWidth2, Me.mnuVScaleWidth3})
        Me.mnuVScaleWidth.Text = "Width"
        '
        'mnuVScaleWidth1
        '
        Me.mnuVScaleWidth1.Checked = True
        Me.mnuVScaleWidth1.Index = 0
        Me.mnuVScaleWidth1.Text = "1"
        '
        'mnuVScaleWidth2
        '
        Me.mnuVScaleWidth2.Index = 1
        Me.mnuVScaleWidth2.Text = "2"
        '
        'mnuVScaleWidth3
        '
        Me.mnuVScaleWidth3.Index = 2
        Me.mnuVScaleWidth3.Text = "3"
        '
        'mnuVScaleStyle
        '
        Me.mnuVScaleStyle.Index = 9
        Me.mnuVScaleStyle.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVScaleStyleSolid, Me.mnuVScaleStyleDot, Me.mnuVScaleStyleDash})
        Me.mnuVScaleStyle.Text = "Dash Style"
        '
        'mnuVScaleStyleSolid
        '
        Me.mnuVScaleStyleSolid.Checked = True
        Me.mnuVScaleStyleSolid.Index = 0
        Me.mnuVScaleStyleSolid.Text = "Solid"
        '
        'mnuVScaleStyleDot
        '
        Me.mnuVScaleStyleDot.Index = 1
        Me.mnuVScaleStyleDot.Text = "Dot"
        '
        'mnuVScaleStyleDash
        '
        Me.mnuVScaleStyleDash.Index = 2
        Me.mnuVScaleStyleDash.Text = "Dash"
        '
        'mnuVScaleOpacity
        '
        Me.mnuVScaleOpacity.Index = 10
        Me.mnuVScaleOpacity.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVScaleOpacity0, Me.mnuVScaleOpacity128, Me.mnuVScaleOpacity255})
        Me.mnuVScaleOpacity.Text = "Opacity"
        '
        'mnuVScaleOpacity0
        '
        Me.mnuVScaleOpacity0.Index = 0
        Me.mnuVScaleOpacity0.Text = "0"
        '
        'mnuVScaleOpacity128
        '
        Me.mnuVScaleOpacity128.Checked = True
        Me.mnuVScaleOpacity128.Index = 1
        Me.mnuVScaleOpacity128.Text = "128"
        '
        'mnuVScaleOpacity255
        '
        Me.mnuVScaleOpacity255.Index = 2
        Me.mnuVScaleOpacity255.Text = "255"
        '
        'mnuVScaleText
        '
        Me.mnuVScaleText.Index = 5
        Me.mnuVScaleText.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVScaleTextVisible, Me.MenuItem11, Me.mnuVScaleTextOnTop, Me.mnuVScaleTextColor, Me.mnuVScaleTextOpacity, Me.mnuVScaleTextFont})
        Me.mnuVScaleText.Text = "Chart Scale Text"
        '
        'mnuVScaleTextVisible
        '
        Me.mnuVScaleTextVisible.Checked = True
        Me.mnuVScaleTextVisible.Index = 0
        Me.mnuVScaleTextVisible.Text = "Visible"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 1
        Me.MenuItem11.Text = "-"
        '
        'mnuVScaleTextOnTop
        '
        Me.mnuVScaleTextOnTop.Index = 2
        Me.mnuVScaleTextOnTop.Text = "On Top"
        '
        'mnuVScaleTextColor
        '
        Me.mnuVScaleTextColor.Index = 3
        Me.mnuVScaleTextColor.Text = "Color..."
        '
        'mnuVScaleTextOpacity
        '
        Me.mnuVScaleTextOpacity.Index = 4
        Me.mnuVScaleTextOpacity.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVScaleTextOpacity0, Me.mnuVScaleTextOpacity128, Me.mnuVScaleTextOpacity255})
        Me.mnuVScaleTextOpacity.Text = "Opacity"
        '
        'mnuVScaleTextOpacity0
        '
        Me.mnuVScaleTextOpacity0.Index = 0
        Me.mnuVScaleTextOpacity0.Text = "0"
        '
        'mnuVScaleTextOpacity128
        '
        Me.mnuVScaleTextOpacity128.Checked = True
        Me.mnuVScaleTextOpacity128.Index = 1
        Me.mnuVScaleTextOpacity128.Text = "128"
        '
        'mnuVScaleTextOpacity255
        '
        Me.mnuVScaleTextOpacity255.Index = 2
        Me.mnuVScaleTextOpacity255.Text = "255"
        '
        'mnuVScaleTextFont
        '
        Me.mnuVScaleTextFont.Index = 5
        Me.mnuVScaleTextFont.Text = "Font..."
        '
        'mnuVChartLines
        '
        Me.mnuVChartLines.Index = 6
        Me.mnuVChartLines.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVLinesVisible, Me.MenuItem15, Me.mnuVLinesOnTop, Me.mnuVLinesColor, Me.mnuVLinesWidth, Me.mnuVLinesStyle, Me.mnuVLinesOpcacity})
        Me.mnuVChartLines.Text = "Chart Lines"
        '
        'mnuVLinesVisible
        '
        Me.mnuVLinesVisible.Checked = True
        Me.mnuVLinesVisible.Index = 0
        Me.mnuVLinesVisible.Text = "Visible"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 1
        Me.MenuItem15.Text = "-"
        '
        'mnuVLinesOnTop
        '
        Me.mnuVLinesOnTop.Index = 2
        Me.mnuVLinesOnTop.Text = "On Top"
        '
        'mnuVLinesColor
        '
        Me.mnuVLinesColor.Index = 3
        Me.mnuVLinesColor.Text = "Color..."
        '
        'mnuVLinesWidth
        '
        Me.mnuVLinesWidth.Index = 4
        Me.mnuVLinesWidth.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVLinesWidth1, Me.mnuVLinesWidth2, Me.mnuVLinesWidth3})
        Me.mnuVLinesWidth.Text = "Width"
        '
        'mnuVLinesWidth1
        '
        Me.mnuVLinesWidth1.Index = 0
        Me.mnuVLinesWidth1.Text = "1"
        '
        'mnuVLinesWidth2
        '
        Me.mnuVLinesWidth2.Index = 1
        Me.mnuVLinesWidth2.Text = "2"
        '
        'mnuVLinesWidth3
        '
        Me.mnuVLinesWidth3.Index = 2
        Me.mnuVLinesWidth3.Text = "3"
        '
        'mnuVLinesStyle
        '
        Me.mnuVLinesStyle.Index = 5
        Me.mnuVLinesStyle.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVLinesStyleSolid, Me.mnuVLinesStyleDot, Me.mnuVLinesStyleDash})
        Me.mnuVLinesStyle.Text = "Dash Style"
        '
        'mnuVLinesStyleSolid
        '
        Me.mnuVLinesStyleSolid.Checked = True
        Me.mnuVLinesStyleSolid.Index = 0
        Me.mnuVLinesStyleSolid.Text = "Solid"
        '
        'mnuVLinesStyleDot
        '
        Me.mnuVLinesStyleDot.Index = 1
        Me.mnuVLinesStyleDot.Text = "Dot"
        '
        'mnuVLinesStyleDash
        '
        Me.mnuVLinesStyleDash.Index = 2
        Me.mnuVLinesStyleDash.Text = "Dash"
        '
        'mnuVLinesOpcacity
        '
        Me.mnuVLinesOpcacity.Index = 6
        Me.mnuVLinesOpcacity.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVLinesOpacity0, Me.mnuVLinesOpacity128, Me.mnuVLinesOpacity255})
        Me.mnuVLinesOpcacity.Text = "Opacity"
        '
        'mnuVLinesOpacity0
        '
        Me.mnuVLinesOpacity0.Index = 0
        Me.mnuVLinesOpacity0.Text = "0"
        '
        'mnuVLinesOpacity128
        '
        Me.mnuVLinesOpacity128.Checked = True
        Me.mnuVLinesOpacity128.Index = 1
        Me.mnuVLinesOpacity128.Text = "128"
        '
        'mnuVLinesOpacity255
        '
        Me.mnuVLinesOpacity255.Index = 2
        Me.mnuVLinesOpacity255.Text = "255"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 7
        Me.MenuItem10.Text = "-"
        '
        'mnuVSlices
        '
        Me.mnuVSlices.Index = 8
        Me.mnuVSlices.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVSlicesHighlight})
        Me.mnuVSlices.Text = "Slices"
        '
        'mnuVSlicesHighlight
        '
        Me.mnuVSlicesHighlight.Index = 0
        Me.mnuVSlicesHighlight.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVSlicesHighlightColor, Me.mnuVSlicesHighlightWidth, Me.mnuVSlicesHighlightStyle, Me.mnuVSlicesHighlightOpacity})
        Me.mnuVSlicesHighlight.Text = "Highlight"
        '
        'mnuVSlicesHighlightColor
        '
        Me.mnuVSlicesHighlightColor.Index = 0
        Me.mnuVSlicesHighlightColor.Text = "Color..."
        '
        'mnuVSlicesHighlightWidth
        '
        Me.mnuVSlicesHighlightWidth.Index = 1
        Me.mnuVSlicesHighlightWidth.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVSlicesHighlightWidth1, Me.mnuVSlicesHighlightWidth2, Me.mnuVSlicesHighlightWidth3})
        Me.mnuVSlicesHighlightWidth.Text = "Width"
        '
        'mnuVSlicesHighlightWidth1
        '
        Me.mnuVSlicesHighlightWidth1.Checked = True
        Me.mnuVSlicesHighlightWidth1.Index = 0
        Me.mnuVSlicesHighlightWidth1.Text = "1"
        '
        'mnuVSlicesHighlightWidth2
        '
        Me.mnuVSlicesHighlightWidth2.Index = 1
        Me.mnuVSlicesHighlightWidth2.Text = "2"
        '
        'mnuVSlicesHighlightWidth3
        '
        Me.mnuVSlicesHighlightWidth3.Index = 2
        Me.mnuVSlicesHighlightWidth3.Text = "3"
        '
        'mnuVSlicesHighlightStyle
        '
        Me.mnuVSlicesHighlightStyle.Index = 2
        Me.mnuVSlicesHighlightStyle.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVSlicesHighlightStyleSolid, Me.mnuVSlicesHighlightStyleDot, Me.mnuVSlicesHighlightStyleDash})
        Me.mnuVSlicesHighlightStyle.Text = "Dash Style"
        '
        'mnuVSlicesHighlightStyleSolid
        '
        Me.mnuVSlicesHighlightStyleSolid.Checked = True
        Me.mnuVSlicesHighlightStyleSolid.Index = 0
        Me.mnuVSlicesHighlightStyleSolid.Text = "Solid"
        '
        'mnuVSlicesHighlightStyleDot
        '
        Me.mnuVSlicesHighlightStyleDot.Index = 1
        Me.mnuVSlicesHighlightStyleDot.Text = "Dot"
        '
        'mnuVSlicesHighlightStyleDash
        '
        Me.mnuVSlicesHighlightStyleDash.Index = 2
        Me.mnuVSlicesHighlightStyleDash.Text = "Dash"
        '
        'mnuVSlicesHighlightOpacity
        '
        Me.mnuVSlicesHighlightOpacity.Index = 3
        Me.mnuVSlicesHighlightOpacity.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVSlicesHighlightOpacity0, Me.mnuVSlicesHighlightOpacity128, Me.mnuVSlicesHighlightOpacity255})
        Me.mnuVSlicesHighlightOpacity.Text = "Opacity"
        '
        'mnuVSlicesHighlightOpacity0
        '
        Me.mnuVSlicesHighlightOpacity0.Index = 0
        Me.mnuVSlicesHighlightOpacity0.Text = "0"
        '
        'mnuVSlicesHighlightOpacity128
        '
        Me.mnuVSlicesHighlightOpacity128.Index = 1
        Me.mnuVSlicesHighlightOpacity128.Text = "128"
        '
        'mnuVSlicesHighlightOpacity255
        '
        Me.mnuVSlicesHighlightOpacity255.Checked = True
        Me.mnuVSlicesHighlightOpacity255.Index = 2
        Me.mnuVSlicesHighlightOpacity255.Text = "255"
        '
        'MenuItem24
        '
        Me.MenuItem24.Index = 9
        Me.MenuItem24.Text = "-"
        '
        'mnuVLayers
        '
        Me.mnuVLayers.Index = 10
        Me.mnuVLayers.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVLayersHighlight})
        Me.mnuVLayers.Text = "Data Layers"
        '
        'mnuVLayersHighlight
        '
        Me.mnuVLayersHighlight.Index = 0
        Me.mnuVLayersHighlight.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVLayersHighlightColor, Me.mnuVLayersHighlightWidth, Me.mnuVLayersHighlightStyle, Me.mnuVLayersHighlightOpacity, Me.mnuVLayersHighlightStyles})
        Me.mnuVLayersHighlight.Text = "Highlight"
        '
        'mnuVLayersHighlightColor
        '
        Me.mnuVLayersHighlightColor.Index = 0
        Me.mnuVLayersHighlightColor.Text = "Color..."
        '
        'mnuVLayersHighlightWidth
        '
        Me.mnuVLayersHighlightWidth.Index = 1
        Me.mnuVLayersHighlightWidth.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVLayersHighlightWidth1, Me.mnuVLayersHighlightWidth2, Me.mnuVLayersHighlightWidth3})
        Me.mnuVLayersHighlightWidth.Text = "Width"
        '
        'mnuVLayersHighlightWidth1
        '
        Me.mnuVLayersHighlightWidth1.Checked = True
        Me.mnuVLayersHighlightWidth1.Index = 0
        Me.mnuVLayersHighlightWidth1.Text = "1"
        '
        'mnuVLayersHighlightWidth2
        '
        Me.mnuVLayersHighlightWidth2.Index = 1
        Me.mnuVLayersHighlightWidth2.Text = "2"
        '
        'mnuVLayersHighlightWidth3
        '
        Me.mnuVLayersHighlightWidth3.Index = 2
        Me.mnuVLayersHighlightWidth3.Text = "3"
        '
        'mnuVLayersHighlightStyle
        '
        Me.mnuVLayersHighlightStyle.Index = 2
        Me.mnuVLayersHighlightStyle.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVLayersHighlightStyleSolid, Me.mnuVLayersHighlightStyleDot, Me.mnuVLayersHighlightStyleDash})
        Me.mnuVLayersHighlightStyle.Text = "Dash Style"
        '
        'mnuVLayersHighlightStyleSolid
        '
        Me.mnuVLayersHighlightStyleSolid.Checked = True
        Me.mnuVLayersHighlightStyleSolid.Index = 0
        Me.mnuVLayersHighlightStyleSolid.Text = "Solid"
        '
        'mnuVLayersHighlightStyleDot
        '
        Me.mnuVLayersHighlightStyleDot.Index = 1
        Me.mnuVLayersHighlightStyleDot.Text = "Dot"
        '
        'mnuVLayersHighlightStyleDash
        '
        Me.mnuVLayersHighlightStyleDash.Index = 2
        Me.mnuVLayersHighlightStyleDash.Text = "Dash"
        '
        'mnuVLayersHighlightOpacity
        '
        Me.mnuVLayersHighlightOpacity.Index = 3
        Me.mnuVLayersHighlightOpacity.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVLayersHighlightOpacity0, Me.mnuVLayersHighlightOpacity128, Me.mnuVLayersHighlightOpacity255})
        Me.mnuVLayersHighlightOpacity.Text = "Opacity"
        '
        'mnuVLayersHighlightOpacity0
        '
        Me.mnuVLayersHighlightOpacity0.Index = 0
        Me.mnuVLayersHighlightOpacity0.Text = "0"
        '
        'mnuVLayersHighlightOpacity128
        '
        Me.mnuVLayersHighlightOpacity128.Index = 1
        Me.mnuVLayersHighlightOpacity128.Text = "128"
        '
        'mnuVLayersHighlightOpacity255
        '
        Me.mnuVLayersHighlightOpacity255.Checked = True
        Me.mnuVLayersHighlightOpacity255.Index = 2
        Me.mnuVLayersHighlightOpacity255.Text = "255"
        '
        'mnuVLayersHighlightStyles
        '
        Me.mnuVLayersHighlightStyles.Index = 4
        Me.mnuVLayersHighlightStyles.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVLayersHighlightStylesAllData, Me.mnuVLayersHighlightStylesVisibleData})
        Me.mnuVLayersHighlightStyles.Text = "Style"
        '
        'mnuVLayersHighlightStylesAllData
        '
        Me.mnuVLayersHighlightStylesAllData.Checked = True
        Me.mnuVLayersHighlightStylesAllData.Index = 0
        Me.mnuVLayersHighlightStylesAllData.Text = "All Data"
        '
        'mnuVLayersHighlightStylesVisibleData
        '
        Me.mnuVLayersHighlightStylesVisibleData.Index = 1
        Me.mnuVLayersHighlightStylesVisibleData.Text = "Visible Data"
        '
        'MenuItem25
        '
        Me.MenuItem25.Index = 11
        Me.MenuItem25.Text = "-"
        '
        'mnuVSubChart
        '
        Me.mnuVSubChart.Index = 12
        Me.mnuVSubChart.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVSubChartVisible, Me.MenuItem21, Me.mnuVSubChartRaisedDepth, Me.mnuVSubChartDepressedDepth, Me.MenuItem19, Me.mnuVSubChartHighlight, Me.MenuItem22, Me.mnuVSubChartGradient, Me.MenuItem16, Me.mnuVSubChartFocal})
        Me.mnuVSubChart.Text = "Sub Charts"
        '
        'mnuVSubChartVisible
        '
        Me.mnuVSubChartVisible.Index = 0
        Me.mnuVSubChartVisible.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem6, Me.mnuItem31, Me.MenuItem26, Me.MenuItem14, Me.MenuItem27})
        Me.mnuVSubChartVisible.Text = "Visible"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 0
        Me.MenuItem6.Text = "[All]"
        '
        'mnuItem31
        '
        Me.mnuItem31.Index = 1
        Me.mnuItem31.Text = "[None]"
        '
        'MenuItem26
        '
        Me.MenuItem26.Index = 2
        Me.MenuItem26.Text = "-"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 3
        Me.MenuItem14.Text = "SubChart 0"
        '
        'MenuItem27
        '
        Me.MenuItem27.Index = 4
        Me.MenuItem27.Text = "SubChart 1"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 1
        Me.MenuItem21.Text = "-"
        '
        'mnuVSubChartRaisedDepth
        '
        Me.mnuVSubChartRaisedDepth.Index = 2
        Me.mnuVSubChartRaisedDepth.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVSubChartRaisedDepth0, Me.mnuVSubChartRaisedDepth5, Me.mnuVSubChartRaisedDepth10})
        Me.mnuVSubChartRaisedDepth.Text = "Raised Depth"
        '
        'mnuVSubChartRaisedDepth0
        '
        Me.mnuVSubChartRaisedDepth0.Index = 0
        Me.mnuVSubChartRaisedDepth0.Text = "0"
        '
        'mnuVSubChartRaisedDepth5
        '
        Me.mnuVSubChartRaisedDepth5.Checked = True
        Me.mnuVSubChartRaisedDepth5.Index = 1
        Me.mnuVSubChartRaisedDepth5.Text = "5"
        '
        'mnuVSubChartRaisedDepth10
        '
        Me.mnuVSubChartRaisedDepth10.Index = 2
        Me.mnuVSubChartRaisedDepth10.Text = "10"
        '
        'mnuVSubChartDepressedDepth
        '
        Me.mnuVSubChartDepressedDepth.Index = 3
        Me.mnuVSubChartDepressedDepth.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVSubChartDepressedDepth0, Me.mnuVSubChartDepressedDepth5, Me.mnuVSubChartDepressedDepth10})
        Me.mnuVSubChartDepressedDepth.Text = "Depressed Depth"
        '
        'mnuVSubChartDepressedDepth0
        '
        Me.mnuVSubChartDepressedDepth0.Index = 0
        Me.mnuVSubChartDepressedDepth0.Text = "0"
        '
        'mnuVSubChartDepressedDepth5
        '
        Me.mnuVSubChartDepressedDepth5.Checked = True
        Me.mnuVSubChartDepressedDepth5.Index = 1
        Me.mnuVSubChartDepressedDepth5.Text = "5"
        '
        'mnuVSubChartDepressedDepth10
        '
        Me.mnuVSubChartDepressedDepth10.Index = 2
        Me.mnuVSubChartDepressedDepth10.Text = "10"
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 4
        Me.MenuItem19.Text = "-"
        '
        'mnuVSubChartHighlight
        '
        Me.mnuVSubChartHighlight.Index = 5
        Me.mnuVSubChartHighlight.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVSubChartHighlightColor, Me.mnuVSubChartHighlightWidth, Me.mnuVSubChartHighlightStyle, Me.mnuVSubChartHighlightOpacity})
        Me.mnuVSubChartHighlight.Text = "Highlight"
        '
        'mnuVSubChartHighlightColor
        '
        Me.mnuVSubChartHighlightColor.Index = 0
        Me.mnuVSubChartHighlightColor.Text = "Color..."
        '
        'mnuVSubChartHighlightWidth
        '
        Me.mnuVSubChartHighlightWidth.Index = 1
        Me.mnuVSubChartHighlightWidth.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVSubChartHighlightWidth1, Me.mnuVSubChartHighlightWidth2, Me.mnuVSubChartHighlightWidth3})
        Me.mnuVSubChartHighlightWidth.Text = "Width"
        '
        'mnuVSubChartHighlightWidth1
        '
        Me.mnuVSubChartHighlightWidth1.Checked = True
        Me.mnuVSubChartHighlightWidth1.Index = 0
        Me.mnuVSubChartHighlightWidth1.Text = "1"
        '
        'mnuVSubChartHighlightWidth2
        '
        Me.mnuVSubChartHighlightWidth2.Index = 1
        Me.mnuVSubChartHighlightWidth2.Text = "2"
        '
        'mnuVSubChartHighlightWidth3
        '
        Me.mnuVSubChartHighlightWidth3.Index = 2
        Me.mnuVSubChartHighlightWidth3.Text = "3"
        '
        'mnuVSubChartHighlightStyle
        '
        Me.mnuVSubChartHighlightStyle.Index = 2
        Me.mnuVSubChartHighlightStyle.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVSubChartHighlightStyleSolid, Me.mnuVSubChartHighlightStyleDot, Me.mnuVSubChartHighlightStyleDash})
        Me.mnuVSubChartHighlightStyle.Text = "Dash Style"
        '
        'mnuVSubChartHighlightStyleSolid
        '
        Me.mnuVSubChartHighlightStyleSolid.Checked = True
        Me.mnuVSubChartHighlightStyleSolid.Index = 0
        Me.mnuVSubChartHighlightStyleSolid.Text = "Solid"
        '
        'mnuVSubChartHighlightStyleDot
        '
        Me.mnuVSubChartHighlightStyleDot.Index = 1
        Me.mnuVSubChartHighlightStyleDot.Text = "Dot"
        '
        'mnuVSubChartHighlightStyleDash
        '
        Me.mnuVSubChartHighlightStyleDash.Index = 2
        Me.mnuVSubChartHighlightStyleDash.Text = "Dash"
        '
        'mnuVSubChartHighlightOpacity
        '
        Me.mnuVSubChartHighlightOpacity.Index = 3
        Me.mnuVSubChartHighlightOpacity.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVSubChartHighlightOpacity0, Me.mnuVSubChartHighlightOpacity128, Me.mnuVSubChartHighlightOpacity255})
        Me.mnuVSubChartHighlightOpacity.Text = "Opacity"
        '
        'mnuVSubChartHighlightOpacity0
        '
        Me.mnuVSubChartHighlightOpacity0.Index = 0
        Me.mnuVSubChartHighlightOpacity0.Text = "0"
        '
        'mnuVSubChartHighlightOpacity128
        '
        Me.mnuVSubChartHighlightOpacity128.Index = 1
        Me.mnuVSubChartHighlightOpacity128.Text = "128"
        '
        'mnuVSubChartHighlightOpacity255
        '
        Me.mnuVSubChartHighlightOpacity255.Checked = True
        Me.mnuVSubChartHighlightOpacity255.Index = 2
        Me.mnuVSubChartHighlightOpacity255.Text = "255"
        '
        'MenuItem22
        '
        Me.MenuItem22.Index = 6
        Me.MenuItem22.Text = "-"
        '
        'mnuVSubChartGradient
        '
        Me.mnuVSubChartGradient.Index = 7
        Me.mnuVSubChartGradient.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVSubChartGradientStartColor, Me.mnuVSubChartGradientStartOpacity, Me.mnuVSubChartGradientEndColor, Me.mnuVSubChartGradientEndOpacity})
        Me.mnuVSubChartGradient.Text = "Gradient"
        '
        'mnuVSubChartGradientStartColor
        '
        Me.mnuVSubChartGradientStartColor.Index = 0
        Me.mnuVSubChartGradientStartColor.Text = "Start Color..."
        '
        'mnuVSubChartGradientStartOpacity
        '
        Me.mnuVSubChartGradientStartOpacity.Index = 1
        Me.mnuVSubChartGradientStartOpacity.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVSubChartGradientStartOpacity0, Me.mnuVSubChartGradientStartOpacity128, Me.mnuVSubChartGradientStartOpacity255})
        Me.mnuVSubChartGradientStartOpacity.Text = "Start Opacity"
        '
        'mnuVSubChartGradientStartOpacity0
        '
        Me.mnuVSubChartGradientStartOpacity0.Index = 0
        Me.mnuVSubChartGradientStartOpacity0.Text = "0"
        '
        'mnuVSubChartGradientStartOpacity128
        '
        Me.mnuVSubChartGradientStartOpacity128.Checked = True
        Me.mnuVSubChartGradientStartOpacity128.Index = 1
        Me.mnuVSubChartGradientStartOpacity128.Text = "128"
        '
        'mnuVSubChartGradientStartOpacity255
        '
        Me.mnuVSubChartGradientStartOpacity255.Index = 2
        Me.mnuVSubChartGradientStartOpacity255.Text = "255"
        '
        'mnuVSubChartGradientEndColor
        '
        Me.mnuVSubChartGradientEndColor.Index = 2
        Me.mnuVSubChartGradientEndColor.Text = "End Color..."
        '
        'mnuVSubChartGradientEndOpacity
        '
        Me.mnuVSubChartGradientEndOpacity.Index = 3
        Me.mnuVSubChartGradientEndOpacity.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVSubChartGradientEndOpacity0, Me.mnuVSubChartGradientEndOpacity128, Me.mnuVSubChartGradientEndOpacity255})
        Me.mnuVSubChartGradientEndOpacity.Text = "End Opacity"
        '
        'mnuVSubChartGradientEndOpacity0
        '
        Me.mnuVSubChartGradientEndOpacity0.Index = 0
        Me.mnuVSubChartGradientEndOpacity0.Text = "0"
        '
        'mnuVSubChartGradientEndOpacity128
        '
        Me.mnuVSubChartGradientEndOpacity128.Checked = True
        Me.mnuVSubChartGradientEndOpacity128.Index = 1
        Me.mnuVSubChartGradientEndOpacity128.Text = "128"
        '
        'mnuVSubChartGradientEndOpacity255
        '
        Me.mnuVSubChartGradientEndOpacity255.Index = 2
        Me.mnuVSubChartGradientEndOpacity255.Text = "255"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 8
        Me.MenuItem16.Text = "-"
        '
        'mnuVSubChartFocal
        '
        Me.mnuVSubChartFocal.Index = 9
        Me.mnuVSubChartFocal.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVSubChartFocalBorder, Me.mnuVSubChartFocalGradient})
        Me.mnuVSubChartFocal.Text = "Focal"
        '
        'mnuVSubChartFocalBorder
        '
        Me.mnuVSubChartFocalBorder.Index = 0
        Me.mnuVSubChartFocalBorder.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVSubChartFocalBorderVisible, Me.MenuItem20, Me.mnuVSubChartFocalBorderColor, Me.mnuVSubChartFocalBorderWidth, Me.mnuVSubChartFocalBorderStyle, Me.mnuVSubChartFocalBorderOpacity})
        Me.mnuVSubChartFocalBorder.Text = "Border"
        '
        'mnuVSubChartFocalBorderVisible
        '
        Me.mnuVSubChartFocalBorderVisible.Index = 0
        Me.mnuVSubChartFocalBorderVisible.Text = "Visible"
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 1
        Me.MenuItem20.Text = "-"
        '
        'mnuVSubChartFocalBorderColor
        '
        Me.mnuVSubChartFocalBorderColor.Index = 2
        Me.mnuVSubChartFocalBorderColor.Text = "Color..."
        '
        'mnuVSubChartFocalBorderWidth
        '
        Me.mnuVSubChartFocalBorderWidth.Index = 3
        Me.mnuVSubChartFocalBorderWidth.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVSubChartFocalBorderWidth1, Me.mnuVSubChartFocalBorderWidth2, Me.mnuVSubChartFocalBorderWidth3})
        Me.mnuVSubChartFocalBorderWidth.Text = "Width"
        '
        'mnuVSubChartFocalBorderWidth1
        '
        Me.mnuVSubChartFocalBorderWidth1.Checked = True
        Me.mnuVSubChartFocalBorderWidth1.Index = 0
        Me.mnuVSubChartFocalBorderWidth1.Text = "1"
        '
        'mnuVSubChartFocalBorderWidth2
        '
        Me.mnuVSubChartFocalBorderWidth2.Index = 1
        Me.mnuVSubChartFocalBorderWidth2.Text = "2"
        '
        'mnuVSubChartFocalBorderWidth3
        '
        Me.mnuVSubChartFocalBorderWidth3.Index = 2
        Me.mnuVSubChartFocalBorderWidth3.Text = "3"
        '
        'mnuVSubChartFocalBorderStyle
        '
        Me.mnuVSubChartFocalBorderStyle.Index = 4
        Me.mnuVSubChartFocalBorderStyle.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVSubChartFocalBorderStyleSolid, Me.mnuVSubChartFocalBorderStyleDot, Me.mnuVSubChartFocalBorderStyleDash})
        Me.mnuVSubChartFocalBorderStyle.Text = "Dash Style"
        '
        'mnuVSubChartFocalBorderStyleSolid
        '
        Me.mnuVSubChartFocalBorderStyleSolid.Checked = True
        Me.mnuVSubChartFocalBorderStyleSolid.Index = 0
        Me.mnuVSubChartFocalBorderStyleSolid.Text = "Solid"
        '
        'mnuVSubChartFocalBorderStyleDot
        '
        Me.mnuVSubChartFocalBorderStyleDot.Index = 1
        Me.mnuVSubChartFocalBorderStyleDot.Text = "Dot"
        '
        'mnuVSubChartFocalBorderStyleDash
        '
        Me.mnuVSubChartFocalBorderStyleDash.Index = 2
        Me.mnuVSubChartFocalBorderStyleDash.Text = "Dash"
        '
        'mnuVSubChartFocalBorderOpacity
        '
        Me.mnuVSubChartFocalBorderOpacity.Index = 5
        Me.mnuVSubChartFocalBorderOpacity.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVSubChartFocalBorderOpacity0, Me.mnuVSubChartFocalBorderOpacity128, Me.mnuVSubChartFocalBorderOpacity255})
        Me.mnuVSubChartFocalBorderOpacity.Text = "Opacity"
        '
        'mnuVSubChartFocalBorderOpacity0
        '
        Me.mnuVSubChartFocalBorderOpacity0.Index = 0
        Me.mnuVSubChartFocalBorderOpacity0.Text = "0"
        '
        'mnuVSubChartFocalBorderOpacity128
        '
        Me.mnuVSubChartFocalBorderOpacity128.Checked = True
        Me.mnuVSubChartFocalBorderOpacity128.Index = 1
        Me.mnuVSubChartFocalBorderOpacity128.Text = "128"
        '
        'mnuVSubChartFocalBorderOpacity255
        '
        Me.mnuVSubChartFocalBorderOpacity255.Index = 2
        Me.mnuVSubChartFocalBorderOpacity255.Text = "255"
        '
        'mnuVSubChartFocalGradient
        '
        Me.mnuVSubChartFocalGradient.Index = 1
        Me.mnuVSubChartFocalGradient.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVSubChartFocalGradientStartColor, Me.mnuVSubChartFocalGradientStartOpacity, Me.mnuVSubChartFocalGradientEndColor, Me.mnuVSubChartFocalGradientEndOpacity})
        Me.mnuVSubChartFocalGradient.Text = "Gradient"
        '
        'mnuVSubChartFocalGradientStartColor
        '
        Me.mnuVSubChartFocalGradientStartColor.Index = 0
        Me.mnuVSubChartFocalGradientStartColor.Text = "Start Color..."
        '
        'mnuVSubChartFocalGradientStartOpacity
        '
        Me.mnuVSubChartFocalGradientStartOpacity.Index = 1
        Me.mnuVSubChartFocalGradientStartOpacity.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVSubChartFocalGradientStartOpacity0, Me.mnuVSubChartFocalGradientStartOpacity128, Me.mnuVSubChartFocalGradientStartOpacity255})
        Me.mnuVSubChartFocalGradientStartOpacity.Text = "Start Opacity"
        '
        'mnuVSubChartFocalGradientStartOpacity0
        '
        Me.mnuVSubChartFocalGradientStartOpacity0.Index = 0
        Me.mnuVSubChartFocalGradientStartOpacity0.Text = "0"
        '
        'mnuVSubChartFocalGradientStartOpacity128
        '
        Me.mnuVSubChartFocalGradientStartOpacity128.Checked = True
        Me.mnuVSubChartFocalGradientStartOpacity128.Index = 1
        Me.mnuVSubChartFocalGradientStartOpacity128.Text = "128"
        '
        'mnuVSubChartFocalGradientStartOpacity255
        '
        Me.mnuVSubChartFocalGradientStartOpacity255.Index = 2
        Me.mnuVSubChartFocalGradientStartOpacity255.Text = "255"
        '
        'mnuVSubChartFocalGradientEndColor
        '
        Me.mnuVSubChartFocalGradientEndColor.Index = 2
        Me.mnuVSubChartFocalGradientEndColor.Text = "End Color..."
        '
        'mnuVSubChartFocalGradientEndOpacity
        '
        Me.mnuVSubChartFocalGradientEndOpacity.Index = 3
        Me.mnuVSubChartFocalGradientEndOpacity.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVSubChartFocalGradientEndOpacity0, Me.mnuVSubChartFocalGradientEndOpacity128, Me.mnuVSubChartFocalGradientEndOpacity255})
        Me.mnuVSubChartFocalGradientEndOpacity.Text = "End Opacity"
        '
        'mnuVSubChartFocalGradientEndOpacity0
        '
        Me.mnuVSubChartFocalGradientEndOpacity0.Index = 0
        Me.mnuVSubChartFocalGradientEndOpacity0.Text = "0"
        '
        'mnuVSubChartFocalGradientEndOpacity128
        '
        Me.mnuVSubChartFocalGradientEndOpacity128.Checked = True
        Me.mnuVSubChartFocalGradientEndOpacity128.Index = 1
        Me.mnuVSubChartFocalGradientEndOpacity128.Text = "128"
        '
        'mnuVSubChartFocalGradientEndOpacity255
        '
        Me.mnuVSubChartFocalGradientEndOpacity255.Index = 2
        Me.mnuVSubChartFocalGradientEndOpacity255.Text = "255"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 13
        Me.MenuItem3.Text = "-"
        '
        'mnuVAggChart
        '
        Me.mnuVAggChart.Index = 14
        Me.mnuVAggChart.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVAggVisible, Me.MenuItem8, Me.mnuVAggMode, Me.MenuItem12, Me.mnuVAggRaised, Me.mnuVAggDepress, Me.MenuItem13, Me.mnuVAggHighlight, Me.MenuItem29, Me.mnuVAggGradient})
        Me.mnuVAggChart.Text = "Aggregate Chart"
        '
        'mnuVAggVisible
        '
        Me.mnuVAggVisible.Index = 0
        Me.mnuVAggVisible.Text = "Visible"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 1
        Me.MenuItem8.Text = "-"
        '
        'mnuVAggMode
        '
        Me.mnuVAggMode.Index = 2
        Me.mnuVAggMode.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVAggModeAll, Me.mnuVAggModeSubCharts})
        Me.mnuVAggMode.Text = "Mode"
        '
        'mnuVAggModeAll
        '
        Me.mnuVAggModeAll.Checked = True
        Me.mnuVAggModeAll.Index = 0
        Me.mnuVAggModeAll.Text = "Total All Slices"
        '
        'mnuVAggModeSubCharts
        '
        Me.mnuVAggModeSubCharts.Index = 1
        Me.mnuVAggModeSubCharts.Text = "Total Sub Charts Only"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 3
        Me.MenuItem12.Text = "-"
        '
        'mnuVAggRaised
        '
        Me.mnuVAggRaised.Index = 4
        Me.mnuVAggRaised.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVAggRaised0, Me.mnuVAggRaised15, Me.mnuVAggRaised30})
        Me.mnuVAggRaised.Text = "Raised Depth"
        '
        'mnuVAggRaised0
        '
        Me.mnuVAggRaised0.Index = 0
        Me.mnuVAggRaised0.Text = "0"
        '
        'mnuVAggRaised15
        '
        Me.mnuVAggRaised15.Checked = True
        Me.mnuVAggRaised15.Index = 1
        Me.mnuVAggRaised15.Text = "15"
        '
        'mnuVAggRaised30
        '
        Me.mnuVAggRaised30.Index = 2
        Me.mnuVAggRaised30.Text = "30"
        '
        'mnuVAggDepress
        '
        Me.mnuVAggDepress.Index = 5
        Me.mnuVAggDepress.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVAggDepress0, Me.mnuVAggDepress15, Me.mnuVAggDepress30})
        Me.mnuVAggDepress.Text = "Depressed Depth"
        '
        'mnuVAggDepress0
        '
        Me.mnuVAggDepress0.Index = 0
        Me.mnuVAggDepress0.Text = "0"
        '
        'mnuVAggDepress15
        '
        Me.mnuVAggDepress15.Index = 1
        Me.mnuVAggDepress15.Text = "15"
        '
        'mnuVAggDepress30
        '
        Me.mnuVAggDepress30.Checked = True
        Me.mnuVAggDepress30.Index = 2
        Me.mnuVAggDepress30.Text = "30"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 6
        Me.MenuItem13.Text = "-"
        '
        'mnuVAggHighlight
        '
        Me.mnuVAggHighlight.Index = 7
        Me.mnuVAggHighlight.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVAggHighlightColor, Me.mnuVAggHighlightWidth, Me.mnuVAggHighlightStyle, Me.mnuVAggHighlightOpacity})
        Me.mnuVAggHighlight.Text = "Highlight"
        '
        'mnuVAggHighlightColor
        '
        Me.mnuVAggHighlightColor.Index = 0
        Me.mnuVAggHighlightColor.Text = "Color..."
        '
        'mnuVAggHighlightWidth
        '
        Me.mnuVAggHighlightWidth.Index = 1
        Me.mnuVAggHighlightWidth.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVAggHighlightWidth1, Me.mnuVAggHighlightWidth2, Me.mnuVAggHighlightWidth3})
        Me.mnuVAggHighlightWidth.Text = "Width"
        '
        'mnuVAggHighlightWidth1
        '
        Me.mnuVAggHighlightWidth1.Checked = True
        Me.mnuVAggHighlightWidth1.Index = 0
        Me.mnuVAggHighlightWidth1.Text = "1"
        '
        'mnuVAggHighlightWidth2
        '
        Me.mnuVAggHighlightWidth2.Index = 1
        Me.mnuVAggHighlightWidth2.Text = "2"
        '
        'mnuVAggHighlightWidth3
        '
        Me.mnuVAggHighlightWidth3.Index = 2
        Me.mnuVAggHighlightWidth3.Text = "3"
        '
        'mnuVAggHighlightStyle
        '
        Me.mnuVAggHighlightStyle.Index = 2
        Me.mnuVAggHighlightStyle.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVAggHighlightStyleSolid, Me.mnuVAggHighlightStyleDot, Me.mnuVAggHighlightStyleDash})
        Me.mnuVAggHighlightStyle.Text = "Dash Style"
        '
        'mnuVAggHighlightStyleSolid
        '
        Me.mnuVAggHighlightStyleSolid.Checked = True
        Me.mnuVAggHighlightStyleSolid.Index = 0
        Me.mnuVAggHighlightStyleSolid.Text = "Solid"
        '
        'mnuVAggHighlightStyleDot
        '
        Me.mnuVAggHighlightStyleDot.Index = 1
        Me.mnuVAggHighlightStyleDot.Text = "Dot"
        '
        'mnuVAggHighlightStyleDash
        '
        Me.mnuVAggHighlightStyleDash.Index = 2
        Me.mnuVAggHighlightStyleDash.Text = "Dash"
        '
        'mnuVAggHighlightOpacity
        '
        Me.mnuVAggHighlightOpacity.Index = 3
        Me.mnuVAggHighlightOpacity.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVAggHighlightOpacity0, Me.mnuVAggHighlightOpacity128, Me.mnuVAggHighlightOpacity255})
        Me.mnuVAggHighlightOpacity.Text = "Opacity"
        '
        'mnuVAggHighlightOpacity0
        '
        Me.mnuVAggHighlightOpacity0.Index = 0
        Me.mnuVAggHighlightOpacity0.Text = "0"
        '
        'mnuVAggHighlightOpacity128
        '
        Me.mnuVAggHighlightOpacity128.Index = 1
        Me.mnuVAggHighlightOpacity128.Text = "128"
        '
        'mnuVAggHighlightOpacity255
        '
        Me.mnuVAggHighlightOpacity255.Checked = True
        Me.mnuVAggHighlightOpacity255.Index = 2
        Me.mnuVAggHighlightOpacity255.Text = "255"
        '
        'MenuItem29
        '
        Me.MenuItem29.Index = 8
        Me.MenuItem29.Text = "-"
        '
        'mnuVAggGradient
        '
        Me.mnuVAggGradient.Index = 9
        Me.mnuVAggGradient.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVAggGradientStartColor, Me.mnuVAggGradientStartOpacity, Me.mnuVAggGradientEndColor, Me.mnuVAggGradientEndOpacity})
        Me.mnuVAggGradient.Text = "Gradient"
        '
        'mnuVAggGradientStartColor
        '
        Me.mnuVAggGradientStartColor.Index = 0
        Me.mnuVAggGradientStartColor.Text = "Start Color..."
        '
        'mnuVAggGradientStartOpacity
        '
        Me.mnuVAggGradientStartOpacity.Index = 1
        Me.mnuVAggGradientStartOpacity.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVAggGradientStartOpacity0, Me.mnuVAggGradientStartOpacity128, Me.mnuVAggGradientStartOpacity255})
        Me.mnuVAggGradientStartOpacity.Text = "Start Opacity"
        '
        'mnuVAggGradientStartOpacity0
        '
        Me.mnuVAggGradientStartOpacity0.Index = 0
        Me.mnuVAggGradientStartOpacity0.Text = "0"
        '
        'mnuVAggGradientStartOpacity128
        '
        Me.mnuVAggGradientStartOpacity128.Checked = True
        Me.mnuVAggGradientStartOpacity128.Index = 1
        Me.mnuVAggGradientStartOpacity128.Text = "128"
        '
        'mnuVAggGradientStartOpacity255
        '
        Me.mnuVAggGradientStartOpacity255.Index = 2
        Me.mnuVAggGradientStartOpacity255.Text = "255"
        '
        'mnuVAggGradientEndColor
        '
        Me.mnuVAggGradientEndColor.Index = 2
        Me.mnuVAggGradientEndColor.Text = "End Color..."
        '
        'mnuVAggGradientEndOpacity
        '
        Me.mnuVAggGradientEndOpacity.Index = 3
        Me.mnuVAggGradientEndOpacity.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVAggGradientEndOpacity0, Me.mnuVAggGradientEndOpacity128, Me.mnuVAggGradientEndOpacity255})
        Me.mnuVAggGradientEndOpacity.Text = "End Opacity"
        '
        'mnuVAggGradientEndOpacity0
        '
        Me.mnuVAggGradientEndOpacity0.Index = 0
        Me.mnuVAggGradientEndOpacity0.Text = "0"
        '
        'mnuVAggGradientEndOpacity128
        '
        Me.mnuVAggGradientEndOpacity128.Checked = True
        Me.mnuVAggGradientEndOpacity128.Index = 1
        Me.mnuVAggGradientEndOpacity128.Text = "128"
        '
        'mnuVAggGradientEndOpacity255
        '
        Me.mnuVAggGradientEndOpacity255.Index = 2
        Me.mnuVAggGradientEndOpacity255.Text = "255"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 15
        Me.MenuItem9.Text = "-"
        '
        'mnuVLight
        '
        Me.mnuVLight.Index = 16
        Me.mnuVLight.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVLSource, Me.mnuVLColor, Me.mnuVLIntensity, Me.mnuVShadColor, Me.mnuVShadIntensity})
        Me.mnuVLight.Text = "3-D Light Effect"
        '
        'mnuVLSource
        '
        Me.mnuVLSource.Index = 0
        Me.mnuVLSource.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVLdeg0, Me.mnuVLDeg90, Me.mnuVLdeg180, Me.mnuVLdeg270})
        Me.mnuVLSource.Text = "Source"
        '
        'mnuVLdeg0
        '
        Me.mnuVLdeg0.Checked = True
        Me.mnuVLdeg0.Index = 0
        Me.mnuVLdeg0.Text = "0 Deg."
        '
        'mnuVLDeg90
        '
        Me.mnuVLDeg90.Index = 1
        Me.mnuVLDeg90.Text = "90 Deg."
        '
        'mnuVLdeg180
        '
        Me.mnuVLdeg180.Index = 2
        Me.mnuVLdeg180.Text = "180 Deg."
        '
        'mnuVLdeg270
        '
        Me.mnuVLdeg270.Index = 3
        Me.mnuVLdeg270.Text = "270 Deg."
        '
        'mnuVLColor
        '
        Me.mnuVLColor.Index = 1
        Me.mnuVLColor.Text = "Light Color..."
        '
        'mnuVLIntensity
        '
        Me.mnuVLIntensity.Index = 2
        Me.mnuVLIntensity.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVLIntensity0, Me.mnuVLIntensity128, Me.mnuVLIntensity255})
        Me.mnuVLIntensity.Text = "Light Intensity"
        '
        'mnuVLIntensity0
        '
        Me.mnuVLIntensity0.Index = 0
        Me.mnuVLIntensity0.Text = "0"
        '
        'mnuVLIntensity128
        '
        Me.mnuVLIntensity128.Checked = True
        Me.mnuVLIntensity128.Index = 1
        Me.mnuVLIntensity128.Text = "128"
        '
        'mnuVLIntensity255
        '
        Me.mnuVLIntensity255.Index = 2
        Me.mnuVLIntensity255.Text = "255"
        '
        'mnuVShadColor
        '
        Me.mnuVShadColor.Index = 3
        Me.mnuVShadColor.Text = "Shadow Color..."
        '
        'mnuVShadIntensity
        '
        Me.mnuVShadIntensity.Index = 4
        Me.mnuVShadIntensity.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVShadIntensity0, Me.mnuVShadIntensity128, Me.mnuVShadIntensity255})
        Me.mnuVShadIntensity.Text = "Shadow Intensity"
        '
        'mnuVShadIntensity0
        '
        Me.mnuVShadIntensity0.Index = 0
        Me.mnuVShadIntensity0.Text = "0"
        '
        'mnuVShadIntensity128
        '
        Me.mnuVShadIntensity128.Checked = True
        Me.mnuVShadIntensity128.Index = 1
        Me.mnuVShadIntensity128.Text = "128"
        '
        'mnuVShadIntensity255
        '
        Me.mnuVShadIntensity255.Index = 2
        Me.mnuVShadIntensity255.Text = "255"
        '
        'MenuItem32
        '
        Me.MenuItem32.Index = 17
        Me.MenuItem32.Text = "-"
        '
        'mnuVHeader
        '
        Me.mnuVHeader.Index = 18
        Me.mnuVHeader.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVHeaderVisible, Me.MenuItem23, Me.mnuVHeaderColor, Me.mnuVHeaderOpacity, Me.mnuVHeaderFont})
        Me.mnuVHeader.Text = "Header"
        '
        'mnuVHeaderVisible
        '
        Me.mnuVHeaderVisible.Checked = True
        Me.mnuVHeaderVisible.Index = 0
        Me.mnuVHeaderVisible.Text = "Visible"
        '
        'MenuItem23
        '
        Me.MenuItem23.Index = 1
        Me.MenuItem23.Text = "-"
        '
        'mnuVHeaderColor
        '
        Me.mnuVHeaderColor.Index = 2
        Me.mnuVHeaderColor.Text = "Color..."
        '
        'mnuVHeaderOpacity
        '
        Me.mnuVHeaderOpacity.Index = 3
        Me.mnuVHeaderOpacity.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVHeaderOpacity0, Me.mnuVHeaderOpacity128, Me.mnuVHeaderOpacity255})
        Me.mnuVHeaderOpacity.Text = "Opacity"
        '
        'mnuVHeaderOpacity0
        '
        Me.mnuVHeaderOpacity0.Index = 0
        Me.mnuVHeaderOpacity0.Text = "0"
        '
        'mnuVHeaderOpacity128
        '
        Me.mnuVHeaderOpacity128.Index = 1
        Me.mnuVHeaderOpacity128.Text = "128"
        '
        'mnuVHeaderOpacity255
        '
        Me.mnuVHeaderOpacity255.Checked = True
        Me.mnuVHeaderOpacity255.Index = 2
        Me.mnuVHeaderOpacity255.Text = "255"
        '
        'mnuVHeaderFont
        '
        Me.mnuVHeaderFont.Index = 4
        Me.mnuVHeaderFont.Text = "Font..."
        '
        'mnuVFooter
        '
        Me.mnuVFooter.Index = 19
        Me.mnuVFooter.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVFooterVisible, Me.MenuItem34, Me.mnuVFooterColor, Me.mnuVFooterOpacity, Me.mnuVFooterFont})
        Me.mnuVFooter.Text = "Footer"
        '
        'mnuVFooterVisible
        '
        Me.mnuVFooterVisible.Checked = True
        Me.mnuVFooterVisible.Index = 0
        Me.mnuVFooterVisible.Text = "Visible"
        '
        'MenuItem34
        '
        Me.MenuItem34.Index = 1
        Me.MenuItem34.Text = "-"
        '
        'mnuVFooterColor
        '
        Me.mnuVFooterColor.Index = 2
        Me.mnuVFooterColor.Text = "Color..."
        '
        'mnuVFooterOpacity
        '
        Me.mnuVFooterOpacity.Index = 3
        Me.mnuVFooterOpacity.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuVFooterOpacity0, Me.mnuVFooterOpacity128, Me.mnuVFooterOpacity255})
        Me.mnuVFooterOpacity.Text = "Opacity"
        '
        'mnuVFooterOpacity0
        '
        Me.mnuVFooterOpacity0.Index = 0
        Me.mnuVFooterOpacity0.Text = "0"
        '
        'mnuVFooterOpacity128
        '
        Me.mnuVFooterOpacity128.Index = 1
        Me.mnuVFooterOpacity128.Text = "128"
        '
        'mnuVFooterOpacity255
        '
        Me.mnuVFooterOpacity255.Checked = True
        Me.mnuVFooterOpacity255.Index = 2
        Me.mnuVFooterOpacity255.Text = "255"
        '
        'mnuVFooterFont
        '
        Me.mnuVFooterFont.Index = 4
        Me.mnuVFooterFont.Text = "Font..."
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 20
        Me.MenuItem28.Text = "-"
        '
        'mnuVEventsWindow
        '
        Me.mnuVEventsWindow.Index = 21
        Me.mnuVEventsWindow.Text = "Events Window..."
        '
        'mnuTools
        '
        Me.mnuTools.Index = 2
        Me.mnuTools.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTMoveBackward, Me.mnuTMoveBack, Me.mnuTMoveForward, Me.mnuTMoveFront})
        Me.mnuTools.Text = "&Tools"
        '
        'mnuTMoveBackward
        '
        Me.mnuTMoveBackward.Index = 0
        Me.mnuTMoveBackward.Text = "Move Top Layer &Backward"
        '
        'mnuTMoveBack
        '
        Me.mnuTMoveBack.Index = 1
        Me.mnuTMoveBack.Text = "Move Top Layer to Bac&K"
        '
        'mnuTMoveForward
        '
        Me.mnuTMoveForward.Index = 2
        Me.mnuTMoveForward.Text = "Move Bottom Layer &Forward"
        '
        'mnuTMoveFront
        '
        Me.mnuTMoveFront.Index = 3
        Me.mnuTMoveFront.Text = "Move Bottom Layer to Fron&t"
        '
        'mnuUtility
        '
        Me.mnuUtility.Index = 3
        Me.mnuUtility.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuURotateLight})
        Me.mnuUtility.Text = "&Utility"
        '
        'mnuURotateLight
        '
        Me.mnuURotateLight.Index = 0
        Me.mnuURotateLight.Text = "Rotate Light Source (Timer)"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 4
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHAbout, Me.mnuHContents, Me.mnuHFlash, Me.MenuItem30, Me.mnuHWeb, Me.mnuHPurchase, Me.mnuHRegister})
        Me.mnuHelp.Text = "&Help"
        '
        'mnuHAbout
        '
        Me.mnuHAbout.Index = 0
        Me.mnuHAbout.Text = "About..."
        '
        'mnuHContents
        '
        Me.mnuHContents.Index = 1
        Me.mnuHContents.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.mnuHContents.Text = "Contents..."
        '
        'mnuHFlash
        '
        Me.mnuHFlash.Index = 2
        Me.mnuHFlash.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHFDDownload, Me.MenuItem33, Me.mnuHFDOverview})
        Me.mnuHFlash.Text = "Flash Demo"
        '
        'mnuHFDDownload
        '
        Me.mnuHFDDownload.Index = 0
        Me.mnuHFDDownload.Text = "Download Macromedia® Flash Player..."
        '
        'MenuItem33
        '
        Me.MenuItem33.Index = 1
        Me.MenuItem33.Text = "-"
        '
        'mnuHFDOverview
        '
        Me.mnuHFDOverview.Index = 2
        Me.mnuHFDOverview.Text = "Overview..."
        '
        'MenuItem30
        '
        Me.MenuItem30.Index = 3
        Me.MenuItem30.Text = "-"
        '
        'mnuHWeb
        '
        Me.mnuHWeb.Index = 4
        Me.mnuHWeb.Text = "Cristal on the Web..."
        '
        'mnuHPurchase
        '
        Me.mnuHPurchase.Index = 5
        Me.mnuHPurchase.Text = "Purchase Now!..."
        '
        'mnuHRegister
        '
        Me.mnuHRegister.Index = 6
        Me.mnuHRegister.Text = "Register Now!..."
        '
        'fraCategory
        '
        Me.fraCategory.Controls.Add(Me.cboCategory)
        Me.fraCategory.Location = New System.Drawing.Point(352, 192)
        Me.fraCategory.Name = "fraCategory"
        Me.fraCategory.Size = New System.Drawing.Size(168, 64)
        Me.fraCategory.TabIndex = 5
        Me.fraCategory.TabStop = False
        Me.fraCategory.Text = "Categories (Slices)"
        '
        'cboCategory
        '
        Me.cboCategory.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.cboCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCategory.Location = New System.Drawing.Point(8, 26)
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Size = New System.Drawing.Size(152, 21)
        Me.cboCategory.TabIndex = 3
        '
        'openDlg
        '
        Me.openDlg.DefaultExt = "xml"
        Me.openDlg.Filter = "XML files|*.xml"
        Me.openDlg.Title = "Open a Nordabex-Zalsavex Chart from XML"
        '
        'saveDlg
        '
        Me.saveDlg.DefaultExt = "xml"
        Me.saveDlg.Filter = "XML files|*.xml"
        Me.saveDlg.Title = "Save the Nordabex-Zalsavex Chart to XML"
        '
        'timUtil
        '
        Me.timUtil.Interval = 50
        '
        'fraDetail
        '
        Me.fraDetail.Controls.Add(Me.lblVal)
        Me.fraDetail.Controls.Add(Me.lblPct)
        Me.fraDetail.Controls.Add(Me.lblCaptionVal)
        Me.fraDetail.Controls.Add(Me.lblCaptionPct)
        Me.fraDetail.Location = New System.Drawing.Point(352, 264)
        Me.fraDetail.Name = "fraDetail"
        Me.fraDetail.Size = New System.Drawing.Size(168, 80)
        Me.fraDetail.TabIndex = 9
        Me.fraDetail.TabStop = False
        Me.fraDetail.Text = "Current Slice Detail"
        '
        'lblVal
        '
        Me.lblVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVal.ForeColor = System.Drawing.Color.Blue
        Me.lblVal.Location = New System.Drawing.Point(64, 48)
        Me.lblVal.Name = "lblVal"
        Me.lblVal.Size = New System.Drawing.Size(88, 16)
        Me.lblVal.TabIndex = 3
        Me.lblVal.Text = "--"
        '
        'lblPct
        '
        Me.lblPct.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPct.ForeColor = System.Drawing.Color.Blue
        Me.lblPct.Location = New System.Drawing.Point(64, 24)
        Me.lblPct.Name = "lblPct"
        Me.lblPct.Size = New System.Drawing.Size(88, 16)
        Me.lblPct.TabIndex = 2
        Me.lblPct.Text = "--"
        '
        'lblCaptionVal
        '
        Me.lblCaptionVal.Location = New System.Drawing.Point(8, 48)
        Me.lblCaptionVal.Name = "lblCaptionVal"
        Me.lblCaptionVal.Size = New System.Drawing.Size(48, 16)
        Me.lblCaptionVal.TabIndex = 1
        Me.lblCaptionVal.Text = "Value:"
        Me.lblCaptionVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCaptionPct
        '
        Me.lblCaptionPct.Location = New System.Drawing.Point(8, 24)
        Me.lblCaptionPct.Name = "lblCaptionPct"
        Me.lblCaptionPct.Size = New System.Drawing.Size(48, 16)
        Me.lblCaptionPct.TabIndex = 0
        Me.lblCaptionPct.Text = "Percent:"
        Me.lblCaptionPct.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GhChart1
        '
        Me.GhChart1.BackColor = System.Drawing.Color.White
        Me.GhChart1.ErrorLogging = False
        Me.GhChart1.LightColor = System.Drawing.Color.White
        Me.GhChart1.LightIntensity = 0
        Me.GhChart1.LightSource = 0
        Me.GhChart1.Location = New System.Drawing.Point(0, 0)
        Me.GhChart1.Mode = CristalChart.ghChart.ghChartModes.NodeFill
        Me.GhChart1.Multiline = True
        Me.GhChart1.Name = "GhChart1"
        Me.GhChart1.NumberOfDataLayers = 1
        Me.GhChart1.NumberOfSlices = 12
        Me.GhChart1.ShadowColor = System.Drawing.Color.Gray
        Me.GhChart1.ShadowIntensity = 0
        Me.GhChart1.Size = New System.Drawing.Size(344, 344)
        Me.GhChart1.TabIndex = 10
        Me.GhChart1.Text = "GhChart1"
        Me.GhChart1.TextAlignment = CristalChart.ghChart.ghTextAlignStyles.AlignTopMiddle
        Me.GhChart1.TextGuidesVisible = False
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(528, 529)
        Me.Controls.Add(Me.GhChart1)
        Me.Controls.Add(Me.fraDetail)
        Me.Controls.Add(Me.fraCategory)
        Me.Controls.Add(Me.fraLegend)
        Me.Controls.Add(Me.dg)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.mnuMain
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nordabex-Zalsavex Chart Sample Project"
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraLegend.ResumeLayout(False)
        Me.fraCategory.ResumeLayout(False)
        Me.fraDetail.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
