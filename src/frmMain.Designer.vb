Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Menu Item Declarations "

    Friend WithEvents mnuVAggHighlightStyleDash As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggHighlightWidth As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggHighlightWidth1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggHighlightWidth2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggHighlightWidth3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggGradient As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggGradientStartColor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggGradientStartOpacity As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggGradientStartOpacity0 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggGradientStartOpacity128 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggGradientStartOpacity255 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggGradientEndColor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggGradientEndOpacity As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggGradientEndOpacity0 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggGradientEndOpacity128 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVAggGradientEndOpacity255 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChart As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartRaisedDepth As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartDepressedDepth As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartRaisedDepth0 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartRaisedDepth5 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartRaisedDepth10 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartDepressedDepth0 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartDepressedDepth5 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartDepressedDepth10 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartHighlight As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartHighlightColor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartHighlightWidth As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartHighlightWidth1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartHighlightWidth2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartHighlightWidth3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartHighlightStyle As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartHighlightStyleSolid As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartHighlightStyleDot As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartHighlightStyleDash As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartHighlightOpacity As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartHighlightOpacity0 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartHighlightOpacity128 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartHighlightOpacity255 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartGradient As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartGradientStartColor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartGradientStartOpacity As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartGradientStartOpacity0 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVSubChartGradientStartOpacity128 As System.Windows.Forms.MenuItem

#End Region

End Class
