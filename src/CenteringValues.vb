' Collects a centering value for each continuous covariate of Main.Problem and stores it as text
' on that covariate. On first load the list box is filled with the continuous variables, and
' ContVarNo records which XVar index each list row stands for. Selecting a row copies that
' variable's stored value into the text box. Each edit writes the value back and rewrites the
' row's label. Ok closes with DialogResult.OK only when every listed variable has a non-empty
' value.
Partial Public Class CenteringValues

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Guards the list fill so that loading the form again does not add the rows a second time.
    ''' </summary>
    Public FirstLoad As Boolean = True
    ''' <summary>
    ''' Maps a list row to its XVar index. For example, if only XVar 1 and XVar 4 are continuous,
    ''' ContVarNo(0) = 1 and ContVarNo(1) = 4.
    ''' </summary>
    Public ContVarNo() As Integer

    Private Sub CenteringValues_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '.............IF LOGISTIC
        lblWhy2.Text = "The interpretation of the intercept of the " & IIf(Main.Problem.Linear, "linear", "logistic") & " regression model, however, depends on the choice of centering values."

        Dim CV As Integer = 0
        If FirstLoad Then
            ReDim ContVarNo(Main.max.P)

            ' A revisited problem keeps and shows its earlier values as "name: value". Otherwise
            ' all values are cleared, so every variable must be filled in again.
            If Main.RevisitingProblem Then
                For Vx As Integer = 0 To Main.Problem.nXVars - 1
                    If Main.Problem.XVar(Vx).IsCont Then
                        Dim li As String = Main.Problem.XVar(Vx).name & ": " & Main.Problem.XVar(Vx).CenteringValue
                        lbContvars.Items.Add(li)
                        ContVarNo(CV) = Vx
                        CV += 1
                    End If
                Next
            Else
                For Vx As Integer = 0 To Main.Problem.nXVars - 1
                    If Main.Problem.XVar(Vx).IsCont Then
                        Main.Problem.XVar(Vx).CenteringValue = String.Empty
                        lbContvars.Items.Add(Main.Problem.XVar(Vx).name)
                        ContVarNo(CV) = Vx
                        CV += 1
                    End If
                Next
            End If

            ' Selecting the first row raises SelectedIndexChanged, which loads that variable into
            ' the label and the text box.
            lbContvars.SetSelected(0, True)
            FirstLoad = False
        End If
    End Sub

    Structure SelectedStructure
        Dim j, v As Integer
    End Structure
    Private Selected As SelectedStructure
    ''' <summary>
    ''' Set to False while TextChanged rebuilds a row, so the selection events caused by that
    ''' rebuild are ignored.
    ''' </summary>
    Private MonitoringChange As Boolean = True
    Private Sub lbContvars_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbContvars.SelectedIndexChanged
        If Not MonitoringChange Then Exit Sub

        Selected.j = lbContvars.SelectedIndex
        If Not Selected.j < 0 Then
            Selected.v = ContVarNo(Selected.j)
            lblContinuousCovariate.Text = Main.Problem.XVar(Selected.v).name
            ' Setting Text raises TextChanged, which stores the same value again and relabels the
            ' row as "name -> value".
            tbCenteringValue.Text = Main.Problem.XVar(Selected.v).CenteringValue
        End If

        Dim V As String = tbCenteringValue.Text.Trim
        tbCenteringValue.Focus()
        If V.Length > 0 Then
            tbCenteringValue.SelectionStart = 0
            tbCenteringValue.SelectionLength = tbCenteringValue.Text.Length
        End If
    End Sub

    Private Sub Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ok.Click
        Dim j, jEmpty As Integer
        Dim _ok As Boolean = True
        Dim v As Integer
        ' Only the last empty row is remembered, so the message names that variable.
        For j = 0 To lbContvars.Items.Count - 1
            v = ContVarNo(j)
            If Main.Problem.XVar(v).CenteringValue.Length = 0 Then
                jEmpty = j
                _ok = False
            End If
        Next
        If Not _ok Then
            Dim vEmpty As Integer = ContVarNo(jEmpty)
            ' The button pressed is not read; in either case the dialog stays open with the empty
            ' variable selected.
            MsgBox("Centering value for variable " & Main.Problem.XVar(vEmpty).name & " was left empty.", MsgBoxStyle.Critical + MsgBoxStyle.OkCancel, "Incomplete entries")
            lbContvars.SetSelected(jEmpty, True)
        Else
            ' Setting DialogResult closes the form when it is shown modally.
            DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub tbCenteringValue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbCenteringValue.TextChanged
        Dim V As String = tbCenteringValue.Text.Trim
        ' The list entry is rebuilt only for non-blank text.
        If V.Length > 0 Then
            ' Text that is not numeric, such as "abc", is stored as empty and the row shows "name
            ' -> ???", so Ok still blocks.
            If IsNumeric(V) Then
                Main.Problem.XVar(Selected.v).CenteringValue = V
            Else
                Main.Problem.XVar(Selected.v).CenteringValue = String.Empty
                V = "???"
            End If

            Dim li As String = Main.Problem.XVar(Selected.v).name & " -> " & V
            MonitoringChange = False
            ' Inserting at j pushes the old item to j+1, and removing that item replaces the row
            ' in place.
            lbContvars.Items.Insert(Selected.j, li)
            lbContvars.Items.RemoveAt(Selected.j + 1)
            lbContvars.SetSelected(Selected.j, True)
            MonitoringChange = True
        Else
            ' Blank text clears the stored value, so Ok_Click blocks until a value is entered.
            Main.Problem.XVar(Selected.v).CenteringValue = String.Empty
        End If
    End Sub
End Class
