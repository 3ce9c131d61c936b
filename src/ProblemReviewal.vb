Partial Public Class ProblemReviewal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for the form's non-control components; it stays Nothing until something creates
    ''' it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents is what lets a method bind to these controls with a Handles clause. Renaming a
    ''' field breaks every Handles clause that names it, and assigning a new instance to the field
    ''' moves its handlers to that instance.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Change1 As System.Windows.Forms.Button
    Friend WithEvents Ok As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Register As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblSigma1b As System.Windows.Forms.Label
    Friend WithEvents lblU As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblq As System.Windows.Forms.Label
    Friend WithEvents lblGibbs As System.Windows.Forms.Label
    Friend WithEvents lblSearchAlgorithm As System.Windows.Forms.Label
    Friend WithEvents lblXSize As System.Windows.Forms.Label
    Friend WithEvents lblN0 As System.Windows.Forms.Label
    Friend WithEvents lblStep0 As System.Windows.Forms.Label
    Friend WithEvents lblMaxSS As System.Windows.Forms.Label
    Friend WithEvents panelXIsMultivNormal As System.Windows.Forms.Panel
    Friend WithEvents lblSigmaLambda As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents lblsmallSigmaLambda As System.Windows.Forms.Label
    Friend WithEvents lblCovPrecMatrix As System.Windows.Forms.Label
    Friend WithEvents panelMyRCode As System.Windows.Forms.Panel
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents lblMyXVar As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents ChangeXDistrn As System.Windows.Forms.Button
    Friend WithEvents RCode As System.Windows.Forms.TextBox
    Friend WithEvents lblX As System.Windows.Forms.Label
    Friend WithEvents btnChangeMeasurementError As System.Windows.Forms.Button
    Friend WithEvents lblMeasurementError0 As System.Windows.Forms.Label
    Friend WithEvents lblMeasurementError1 As System.Windows.Forms.Label
    Friend WithEvents lblsigma As System.Windows.Forms.Label
    Friend WithEvents lblOtherXVars As System.Windows.Forms.Label
    Friend WithEvents panelMCMCSettings As System.Windows.Forms.Panel
    Friend WithEvents panelXDistrn As System.Windows.Forms.Panel
    Friend WithEvents panelRegressionErrorTerm As System.Windows.Forms.Panel
    Friend WithEvents panelMeasurementError As System.Windows.Forms.Panel
    Friend WithEvents panelBG As System.Windows.Forms.Panel
    Friend WithEvents lblmu As System.Windows.Forms.Label
    Friend WithEvents panelMySSizes As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents lblWhat As System.Windows.Forms.Label
    Friend WithEvents lblForMySSizes As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents panelSSizeCriterion As System.Windows.Forms.Panel
    Friend WithEvents lblCriterion As System.Windows.Forms.Label
    Friend WithEvents lblhpdf As System.Windows.Forms.Label
    Friend WithEvents lblhpde As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents lblMonitoredParm As System.Windows.Forms.Label
    ''' <summary>
    ''' MainMenu and MenuItem are the older menu classes. A MainMenu is shown through the form's
    ''' Menu property, not through Controls, and its items are not interchangeable with MenuStrip
    ''' items.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem

    ''' <summary>
    ''' With kx = 3 the model has x1, x2 and x3 plus the intercept X0, so four regression
    ''' coefficients. The per-variable order X0, x1, ..., xk, e then gives five entries.
    ''' </summary>
    Public kx As Integer ' number of X variables without intercept.
    ''' <summary>
    ''' A single String, not a list; no separator between variable names is fixed here.
    ''' </summary>
    Public XVarsList As String


    '// 0 if reviewing regression models being allowed in the Regression Analysis form.
    '// 1 if reviewing regression models being allowed in the Regression-based Binary Logistical Regression Sample Size Determination.
    '// 2 if reviewing regression models being allowed in the Regression-based Inferences on the Odds Ratio.

    '//////////////////////////////////////////////////////////// For Design Priors for Regression Parameters ////////////////////////////
    '// We assume notation given by Chen, Ibrahim and Yiannoutsos, JSPI, 1999, vol. 80, pp. 37-52. under the "Prior Formulations" section.
    '// These arrays will be assigned to the panels from panelXDistrn to PanelXDistrnEnd in the order of Panel Message.
    '// associated to X0 (the intercept), x1, x2, .... xk, and e (the stochastic error).
    'X0 ~ N(0, 10^6)

    '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    ''' <summary>
    ''' Nothing until sized, like the other bare array fields.
    ''' </summary>
    Private MeasErrorVarNo() As Integer


    ''' <summary>
    ''' Public array, so any caller can replace it or change its elements.
    ''' </summary>
    Public FormName() As String
End Class
