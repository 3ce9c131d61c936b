''' <summary>
''' Collects the bounds a and b of a uniform prior on the regression error sigma and stores them in
''' Main.Problem.SigmaUnifBound(Topic, 0) and (Topic, 1). Topic selects the design or the analysis
''' prior and must be set before the form loads. The Load handler reads Topic to pick the caption
''' and to show bounds entered before. Compute checks the entries and sets DialogResult to OK only
''' when they pass; otherwise an error pops up and the form stays open.
''' </summary>
Public Class RegressionError

    ''' <summary>
    ''' Main.PriorType.Design or Main.PriorType.Analysis; set before the form is shown.
    ''' </summary>
    Public Topic As Integer = Main.PriorType.Design

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub RegressionError_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Topic = Main.PriorType.Analysis Then
            lblWhichPrior.Text = "Analysis prior"
            Me.Text = "(Analysis) Regression error prior distribution"
        End If
        ' Bounds already entered (b > 0) are shown again.
        If Main.Problem.SigmaUnifBound(Topic, 1) > 0 Then
            a.Text = CStr(Main.Problem.SigmaUnifBound(Topic, 0))
            b.Text = CStr(Main.Problem.SigmaUnifBound(Topic, 1))
        End If
        If Main.ReviewingParms Then Compute.Text = "Back to problem description reviewal >>"
    End Sub

    Private Sub Compute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Compute.Click
        ' sigma ~ Uniform(a, b) needs 0 <= a < b.
        Dim msg As String = String.Empty
        ' The ElseIf chain means CDbl runs only once both texts are numeric. With a = 2 and b = 1,
        ' the third message is chosen.
        If Not IsNumeric(a.Text) Or Not IsNumeric(b.Text) Then
            msg = "Uniform distribution limits for sigma must be numeric."
        ElseIf CDbl(a.Text) < 0 Then
            msg = "Uniform distribution lower limit for sigma must be non-negative."
        ElseIf CDbl(a.Text) >= CDbl(b.Text) Then
            msg = "Uniform distribution upper limit for sigma must be greater than its lower limit."
        End If
        ' This check is made whatever msg holds, and its popup wins over the other messages.
        If Main.ForbiddenDecimalCharacter(a.Text, b.Text) Then
            PopUpErrorMsg(True, msg, "Invalid entry", False)
        ElseIf msg.Length > 0 Then
            PopUpErrorMsg(False, msg, "Invalid entry", False)
        Else
            ' This is reached only when every check passed. For example, a = 0.9 and b = 1.1 store
            ' 0.9 and 1.1.
            Main.Problem.SigmaUnifBound(Topic, 0) = CDbl(a.Text)
            Main.Problem.SigmaUnifBound(Topic, 1) = CDbl(b.Text)
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub ViewInstructions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewInstructions.Click
        OpenDocument(Main.InstructionsManual)
    End Sub
End Class
