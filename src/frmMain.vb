' Declares the frmMain window's controls, dialogs and private state for this part of the partial
' class. It holds a main menu, a large number of menu items, colour, font, open and save dialogs,
' a data grid, a list box, a combo box, two group boxes and a chart control, all as Friend
' WithEvents fields. Because they are WithEvents, a method in any part of the class can handle
' their events with a Handles clause. The private fields below keep arrays, a data set, a
' secondary form and a row index between event handlers; each starts as Nothing, or 0 for the
' integer. A Win32 declaration at the end looks up the system directory.
Imports System.Data.OleDb

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The order of these field declarations, mixed across groups here, has no effect on what the
    ''' menu shows. A MenuItem's position comes from the order in which it is added to its parent's
    ''' MenuItems collection, so these lines can be reordered without changing the menu.
    ''' </summary>
    Friend WithEvents mnuVSubChartFocalGradientStartOpacity As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Assigning a new object to a WithEvents field detaches Handles-clause handlers from the old
    ''' object and attaches them to the new one. While a field is Nothing, its handlers never run.
    ''' </summary>
    Friend WithEvents mnuVSubChartFocalGradientStartOpacity0 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartFocalGradientStartOpacity128 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartFocalGradientStartOpacity255 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartFocalGradientEndColor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartFocalGradientEndOpacity As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartFocalGradientEndOpacity0 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartFocalGradientEndOpacity128 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartFocalGradientEndOpacity255 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLIntensity0 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLIntensity128 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVShadIntensity0 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartFocalGradientStartColor As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVChartScaleValue As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVChartScaleValue100 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVChartScaleValue200 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVChartScaleValue500 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVChartScaleValue750 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVChartScaleValue1000 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A MenuItem does not toggle Checked on its own when clicked. Its check mark changes only when
    ''' code sets Checked, so a visibility item's mark and the state it stands for stay in step only
    ''' if the Click handler updates both.
    ''' </summary>
    Friend WithEvents mnuVSubChartVisible As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartFocalBorderWidth3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVBase As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVBaseVisible As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVBaseColor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVBaseOpacity As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVBaseOpacity0 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVBaseOpacity128 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVBaseOpacity255 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVBaseRim As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVBaseRimHeight As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVBaseRimHeight10 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVBaseRimHeight20 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVBaseRimHeight30 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartFocalBorderWidth2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVBaseRimHeight40 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVBaseRimHeight50 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVBaseRimHeight100 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVScaleMode As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' RadioCheck only changes how the check mark is drawn and does not clear sibling items.
    ''' Keeping one of mnuVScaleModePct and mnuVScaleModeVal selected therefore means setting
    ''' Checked on each item explicitly.
    ''' </summary>
    Friend WithEvents mnuVScaleModePct As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVScaleModeVal As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem23 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem32 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem34 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVHeader As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVHeaderVisible As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartFocalBorderWidth1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVHeaderColor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVHeaderOpacity As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVHeaderOpacity0 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVHeaderOpacity128 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVHeaderOpacity255 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVHeaderFont As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVFooter As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVFooterVisible As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVFooterColor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVFooterOpacity As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVFooterOpacity0 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVFooterOpacity128 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartFocalBorderStyleDash As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVFooterOpacity255 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVFooterFont As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem24 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem25 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLayers As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSlices As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSlicesHighlight As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSlicesHighlightColor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSlicesHighlightWidth As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggHighlightStyleSolid As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggHighlightStyle As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartFocalBorderStyleDot As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem29 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggHighlightOpacity255 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggHighlightOpacity128 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSlicesHighlightWidth1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggHighlightOpacity0 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggHighlightOpacity As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggHighlightColor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggHighlight As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartFocalBorderStyleSolid As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggDepress30 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggDepress15 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSlicesHighlightWidth2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggDepress0 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggDepress As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggRaised30 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggRaised15 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartFocalBorderOpacity255 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggRaised0 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggRaised As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVScaleStyleDash As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVScaleStyleDot As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVScaleStyleSolid As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSlicesHighlightWidth3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVScaleStyle As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLinesStyleDash As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLinesStyleDot As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartFocalBorderOpacity128 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLinesStyleSolid As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLinesStyle As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLinesWidth3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLinesWidth2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLIntensity255 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVShadIntensity255 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSlicesHighlightStyle As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVShadIntensity128 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVShadIntensity As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartFocalBorderOpacity0 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVShadColor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLIntensity As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLColor As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A ColorDialog keeps its Color property between showings, so the next ShowDialog opens on the
    ''' last chosen colour unless Color is set first. Read Color only when ShowDialog returns
    ''' DialogResult.OK; on Cancel it keeps its earlier value.
    ''' </summary>
    Friend WithEvents colorDlg As System.Windows.Forms.ColorDialog
    ''' <summary>
    ''' FontDialog works the same way through its Font property. The Font it returns is only
    ''' meaningful after ShowDialog returns DialogResult.OK.
    ''' </summary>
    Friend WithEvents fontDlg As System.Windows.Forms.FontDialog
    Friend WithEvents mnuVLDeg90 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSlicesHighlightStyleSolid As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggModeSubCharts As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggModeAll As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartFocalBorderOpacity As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVScaleOpacity255 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVScaleOpacity128 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVScaleOpacity0 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVScaleWidth3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVScaleWidth2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVScaleWidth1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLinesWidth1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLinesOpacity255 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLinesOpacity128 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartFocalBorderStyle As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLinesOpacity0 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVScaleTextOpacity255 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVScaleTextOpacity128 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVScaleTextOpacity0 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggMode As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVScaleTextFont As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVScaleTextOpacity As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartFocalBorderWidth As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVScaleTextColor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVScaleTextOnTop As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVScaleTextVisible As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLinesOpcacity As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLinesWidth As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLinesColor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartFocalBorderColor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLinesOnTop As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLinesVisible As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVScaleOpacity As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVScaleWidth As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVScaleColor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLdeg270 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLdeg180 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartFocalBorderVisible As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLdeg0 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLSource As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLight As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVScaleOnTop As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVScaleVisible As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVScaleText As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartFocalGradient As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuChartScale As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVChartLines As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggVisible As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartFocalBorder As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggChart As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartFocal As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem

    Friend WithEvents mnuVSubChartGradientEndOpacity255 As System.Windows.Forms.MenuItem

    Friend WithEvents mnuVSubChartGradientEndOpacity128 As System.Windows.Forms.MenuItem
    Friend WithEvents dg As System.Windows.Forms.DataGrid
    Friend WithEvents fraLegend As System.Windows.Forms.GroupBox
    Friend WithEvents fraCategory As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' SelectedIndex is -1 when nothing is selected, both here and on lstEmployee. Code that uses
    ''' it as an array or row index must check for that case first.
    ''' </summary>
    Friend WithEvents cboCategory As System.Windows.Forms.ComboBox
    Friend WithEvents lstEmployee As System.Windows.Forms.ListBox

    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuView As System.Windows.Forms.MenuItem
    Friend WithEvents GhChart1 As CristalChart.ghChart

    Friend WithEvents mnuVFullScreen As System.Windows.Forms.MenuItem

    ''' <summary>
    ''' A MainMenu appears only after it is assigned to the form's Menu property. Items show in the
    ''' order they sit in its MenuItems collection, not in the order of the fields.
    ''' </summary>
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartGradientEndOpacity0 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFSave As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFLoad As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' After DialogResult.OK, FileName holds the chosen path. With default settings, OpenFileDialog
    ''' accepts only files that exist.
    ''' </summary>
    Friend WithEvents openDlg As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' With default settings, SaveFileDialog asks before overwriting an existing file. FileName is
    ''' valid only when ShowDialog returns DialogResult.OK.
    ''' </summary>
    Friend WithEvents saveDlg As System.Windows.Forms.SaveFileDialog
    Friend WithEvents mnuVSubChartGradientEndOpacity As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartGradientEndColor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartGradientStartOpacity255 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTools As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTMoveBackward As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTMoveBack As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTMoveForward As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTMoveFront As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggHighlightStyleDot As System.Windows.Forms.MenuItem
#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Designer-managed container for components that need disposal. In the standard Windows Forms
    ''' pattern, it is created with the other controls and disposed together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

#End Region

    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until it is sized with ReDim or assigned.
    ''' Code that loops over it or reads its Length must allow for Nothing first.
    ''' </summary>
    Private m_SliceMenuItem() As MenuItem
    ''' <summary>
    ''' Nothing until it is sized, like m_SliceMenuItem. ReDim Preserve keeps existing entries when
    ''' resizing, but a plain ReDim resets every element to False.
    ''' </summary>
    Private m_DataLayerVisible() As Boolean

    ''' <summary>
    ''' Nothing until it is assigned. A DataSet keeps its tables in memory with no open connection,
    ''' so once it is filled, reading rows from it needs no further database access.
    ''' </summary>
    Private NorthwindDS As DataSet
    ''' <summary>
    ''' Font objects wrap GDI+ resources and implement IDisposable. Replacing or clearing an entry
    ''' without calling Dispose leaves those resources to the finalizer.
    ''' </summary>
    Private currentRowFont As Font()
    ''' <summary>
    ''' Brushes are also IDisposable, so the same rule applies to every element of this array.
    ''' </summary>
    Private currentRowBackBrush As Brush()
    ''' <summary>
    ''' Starts at 0, which is also a valid row index. The default alone therefore cannot show that
    ''' no row has been chosen yet.
    ''' </summary>
    Private CurrentEmployeeRow As Integer

    ''' <summary>
    ''' Nothing until it is sized. Visual Basic arrays are zero-based and ReDim takes the upper
    ''' bound, so ReDim sProductName(4) gives five slots, indices 0 through 4.
    ''' </summary>
    Private sProductName() As String

    ''' <summary>
    ''' Nothing until a frmEvents is created. A form opened with Show is disposed when it closes, so
    ''' unless this field is reset or reassigned, it then refers to a disposed form that cannot be
    ''' shown again.
    ''' </summary>
    Private frmE As frmEvents

    ''' <summary>
    ''' Both arrays are declared without bounds and stay Nothing until they are sized or assigned.
    ''' </summary>
    Private emprows() As EmployeeRows
    Private Category() As Categories

    ''' <summary>
    ''' Declare members are implicitly Shared, so this can be called without a frmMain instance. The
    ''' caller passes lpBuffer already padded to nSize characters. On success the function writes
    ''' the system directory into it and returns the number of characters, not counting the
    ''' terminating null. A return of 0 means failure, and a result larger than nSize gives the
    ''' buffer size needed. For example, with a 260-character buffer and a return of 19,
    ''' Left(buffer, 19) is the path.
    ''' </summary>
    Public Declare Ansi Function GetSystemDirectory Lib "kernel32" Alias "GetSystemDirectoryA" (ByVal lpBuffer As String, ByVal nSize As Integer) As Integer

End Class
