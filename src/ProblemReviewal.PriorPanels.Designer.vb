Partial Class ProblemReviewal
	Inherits System.Windows.Forms.Form

    Friend WithEvents panelAnalysisBetaPriorsThroughIntervals As System.Windows.Forms.Panel
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents btnChangeAnalysisPriorThroughIntervals As System.Windows.Forms.Button
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents lblLogitIntercept As System.Windows.Forms.Label
    Friend WithEvents p00Analysis As System.Windows.Forms.Label
    Friend WithEvents p01Analysis As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents OddsRatioSummaryAnalysis As System.Windows.Forms.ListBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents panelDesignBetaPriorsThroughIntervals As System.Windows.Forms.Panel
    Friend WithEvents AnalysisBetacovprecLargeSymbol As System.Windows.Forms.Label
    Friend WithEvents AnalysisBetaMuSymbol As System.Windows.Forms.Label
    Friend WithEvents panelDesignBetaPriors As System.Windows.Forms.Panel
    Friend WithEvents DesignBetacovprecLargeSymbol As System.Windows.Forms.Label
    Friend WithEvents DesignBetaMuSymbol As System.Windows.Forms.Label
    Friend WithEvents btnChangeDesignPriorThroughIntervals As System.Windows.Forms.Button
    Friend WithEvents btnChangeDesignPrior As System.Windows.Forms.Button
    Friend WithEvents OddsRatioSummaryDesign As System.Windows.Forms.ListBox
    Friend WithEvents p01Design As System.Windows.Forms.Label
    Friend WithEvents p00Design As System.Windows.Forms.Label
    Friend WithEvents lblMEModel As System.Windows.Forms.Label
    Friend WithEvents panelCenteringValues As System.Windows.Forms.Panel
    Friend WithEvents btnChangeCenteringValues As System.Windows.Forms.Button
    Friend WithEvents lbContvars As System.Windows.Forms.ListBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
End Class
