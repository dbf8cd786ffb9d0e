Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents mnuVSlicesHighlightStyleDot As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSlicesHighlightStyleDash As System.Windows.Forms.MenuItem

    Friend WithEvents mnuVSlicesHighlightOpacity As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSlicesHighlightOpacity0 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSlicesHighlightOpacity128 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSlicesHighlightOpacity255 As System.Windows.Forms.MenuItem

    Friend WithEvents mnuVLayersHighlight As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLayersHighlightColor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLayersHighlightWidth As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLayersHighlightWidth1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLayersHighlightWidth2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLayersHighlightWidth3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLayersHighlightStyle As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLayersHighlightStyleSolid As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLayersHighlightStyleDot As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLayersHighlightStyleDash As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLayersHighlightOpacity As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLayersHighlightOpacity0 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLayersHighlightOpacity128 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLayersHighlightOpacity255 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLayersHighlightStyles As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLayersHighlightStylesAllData As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVLayersHighlightStylesVisibleData As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem26 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem27 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem28 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVEventsWindow As System.Windows.Forms.MenuItem
    Friend WithEvents timUtil As System.Windows.Forms.Timer
    Friend WithEvents mnuUtility As System.Windows.Forms.MenuItem
    Friend WithEvents mnuURotateLight As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHAbout As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHContents As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem30 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHWeb As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHPurchase As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHRegister As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHFlash As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHFDOverview As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem33 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHFDDownload As System.Windows.Forms.MenuItem
    Friend WithEvents fraDetail As System.Windows.Forms.GroupBox
    Friend WithEvents lblCaptionPct As System.Windows.Forms.Label
    Friend WithEvents lblCaptionVal As System.Windows.Forms.Label
    Friend WithEvents lblPct As System.Windows.Forms.Label
    Friend WithEvents lblVal As System.Windows.Forms.Label
    Friend WithEvents mnuItem31 As System.Windows.Forms.MenuItem
End Class
