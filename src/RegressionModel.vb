''' <summary>
''' Asks for the regression model: linear or logistic, whether it has an intercept, the number of X
''' variables and how X is given. NextForm writes the answers into Main.Problem. The count must be
''' an integer from 1 to Main.max.P, a bound that Load also writes into the label; a bad count shows
''' an error and keeps the form open.
''' </summary>
Public Class RegressionModel

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub RegressionModel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblnXVars.Text = lblnXVars.Text.Replace("_MAXP_", CStr(Main.max.P))
    End Sub

    Private Sub rbLinear_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbLinear.CheckedChanged
        ' Logistic models always have an intercept, so the choice is offered for linear ones only.
        cbIntercept.Enabled = rbLinear.Checked
    End Sub

    Private Sub NextForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NextForm.Click
        Dim ok As Boolean = IsIntegerStr(nXVars.Text)
        ' The range is tested only after IsIntegerStr accepted the text.
        If ok Then ok = CInt(nXVars.Text) >= 1 And CInt(nXVars.Text) <= Main.max.P
        If Not ok Then
            PopUpErrorMsg(False, "The number of independent variables must be an integer from 1 to " & Main.max.P & ".", "Invalid entry", False)
            Exit Sub
        End If
        Main.Problem.Linear = rbLinear.Checked
        ' A logistic model is always given an intercept, whatever the disabled checkbox still
        ' shows.
        Main.Problem.ModelWithIntercept = cbIntercept.Checked Or Not rbLinear.Checked
        Main.Problem.nXVars = CInt(nXVars.Text)
        Main.Problem.xIsMultivNormal = rbMultivNormal.Checked
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub ViewInstructions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewInstructions.Click
        OpenDocument(Main.InstructionsManual)
    End Sub
End Class
