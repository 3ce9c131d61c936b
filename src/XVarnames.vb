''' <summary>
''' A dialog that lets the user label each X variable in a two-column table, optionally fills those
''' labels from sets recorded in a library file, and writes validated labels into Problem.XVar.
''' Loading sizes the candidate array, builds the table with default labels such as "x.1", then
''' scans the file named by Previous.XMoments, adding a list box item and a row of candidate names
''' for each entry whose variable count equals Problem.nXVars. Picking a list item copies that row
''' into the table. Ok rejects blank or repeated labels, stores them and closes the dialog with OK.
''' </summary>
Public Class XVarnames

    ''' <summary>
    ''' Extra width given to both the panel and the form once at least one matching library entry
    ''' has been found, so the list box of previous sets has room.
    ''' </summary>
    Public XSizeEnlargeWidth As Integer = 432

    ''' <summary>
    ''' The first index follows the order in which matching library entries were added to the list
    ''' box, so it equals that item's SelectedIndex. The second index is the zero-based variable
    ''' index.
    ''' </summary>
    Dim XVarCandidate(,) As String

    ' ****************************************************************************************
    Private Sub XVarnames_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ****************************************************************************************
        ' Load

        ReDim XVarCandidate(10, Problem.nXVars - 1)

        ' The table is built first, so that choosing a library entry has rows to fill.
        DefineDataTableColumns4Xvarnames()
        ReadPreviousMomentsFile(Previous.XMoments)

    End Sub

    ' ****************************************************************************************
    Sub DefineDataTableColumns4Xvarnames()
        ' ****************************************************************************************
        ' Define types of datatable columns for Xvarnames 

        ReDim MyXVarColumnType(1)
        ReDim XVarColumnType(1)
        ' The index and name pairs are used below to create and label the two DataColumn objects.
        MyXVarColumnType(0).index = 0
        MyXVarColumnType(0).name = "Variable #"
        MyXVarColumnType(1).index = 1
        MyXVarColumnType(1).name = "Variable name/label"

        XVarColumnType(MyXVarColumnType(0).index) = New DataColumn(MyXVarColumnType(0).name)
        ' Column 0 is typed Double, so the CStr value assigned to each row is converted by the
        ' DataTable.
        XVarColumnType(MyXVarColumnType(0).index).DataType = System.Type.GetType("System.Double")
        XVarColumnType(MyXVarColumnType(1).index) = New DataColumn(MyXVarColumnType(1).name)
        XVarColumnType(MyXVarColumnType(1).index).DataType = System.Type.GetType("System.String")

        dtXVarnames.Columns.Add(XVarColumnType(0))
        dtXVarnames.Columns.Add(XVarColumnType(1))

        'Load column 0

        For VarIndex As Integer = 1 To Problem.nXVars
            Dim RowX As DataRow = dtXVarnames.NewRow()
            RowX(0) = CStr(VarIndex)
            RowX(1) = String.Format("x.{0}", VarIndex)
            dtXVarnames.Rows.Add(RowX)
        Next
        ' Only labels can be edited and no rows can be added, so the row count stays at nXVars.
        ' The Ok and selection handlers index rows on that basis.
        dtXVarnames.Columns(0).ReadOnly = True
        dtXVarnames.DefaultView.AllowNew = False

        dgXVarnames.DataSource = dtXVarnames

    End Sub

    ' ****************************************************************************************
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' ****************************************************************************************
        ' Click on 'Ok' button

        Dim Valid As Boolean = True
        Dim xVarnameError As String = String.Empty
        Dim s As String

        For VarIndex As Integer = 0 To Problem.nXVars - 1
            ' Names before the first blank one have already been stored in Problem.XVar when the
            ' check fails.
            s = CleanString(CType(dtXVarnames.Rows(VarIndex).Item(1), String))
            If s.Length = 0 Then
                Valid = False
                xVarnameError = "Please provide a variable name for EACH variable."
                Exit For
            Else
                Problem.XVar(VarIndex).name = s
            End If
        Next

        If Valid Then
            ' Check that variable names are different from each other. 

            For VarIndex As Integer = 1 To Problem.nXVars - 1

                Dim duplicateValid As Boolean = True

                ' Each name is compared only with earlier names. For example, three variables give
                ' the pairs (1,0), (2,0) and (2,1).
                For VarIndex1 As Integer = 0 To VarIndex - 1
                    If Problem.XVar(VarIndex).name = Problem.XVar(VarIndex1).name Then
                        Valid = False
                        xVarnameError = "Variable names must be differ from each other."
                        Exit For
                    End If
                Next

                If Not duplicateValid Then
                    Exit For
                End If
            Next
        End If

        If Valid Then
            ' When nothing is selected, XVarnamesSelectedLabel keeps whatever value it already
            ' had.
            Dim VarIndexSelected As Integer = lbPreviousXVarnames.SelectedIndex
            If VarIndexSelected > -1 Then
                XVarnamesSelectedLabel = CStr(lbPreviousXVarnames.SelectedItem)
            End If
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            PopUpErrorMsg(False, xVarnameError, "Invalid entry", True)
        End If

    End Sub

    ' ****************************************************************************************
    Private Sub ReadPreviousMomentsFile(ByVal libfile As String)
        ' ****************************************************************************************
        ' Read the file of previously defined parameter of Moments
        ' ****************************************************************************************
        Dim DefHeader As String
        Dim nPreviousMoments As Integer
        Dim DefinitionName As String

        Dim idef As Integer = 0

        If IO.File.Exists(libfile) Then
            ' Expected layout: one header line, then for each entry a name line, a count line,
            ' three further lines, and one line per variable name.
            FileOpen(1, libfile, OpenMode.Input)

            DefHeader = LineInput(1)  ' Moments Library_Header

            Do
                DefinitionName = LineInput(1).Trim()
                nPreviousMoments = CInt(LineInput(1))

                ' Only entries with the same number of variables as the current problem can fill
                ' the table.
                If nPreviousMoments = Problem.nXVars Then

                    ' Skip lines 
                    '-----------

                    For i As Integer = 1 To 3
                        LineInput(1)
                    Next

                    ' Read name of X variables
                    '-------------------------
                    For VarIndex As Integer = 1 To Problem.nXVars
                        XVarCandidate(idef, VarIndex - 1) = CleanString(LineInput(1))
                    Next

                    ' Populate Previous Distribution Library Listbox
                    lbPreviousXVarnames.Items.Add(DefinitionName)
                    idef += 1

                    ' Enlarge array xVarCandidate if needed 
                    '---------------------------------------

                    If idef > XVarCandidate.GetUpperBound(0) Then
                        Dim EnlargedCandidate(XVarCandidate.GetUpperBound(0) + 5, Problem.nXVars - 1) As String
                        For i As Integer = 0 To XVarCandidate.GetUpperBound(0)
                            For j As Integer = 0 To Problem.nXVars - 1
                                EnlargedCandidate(i, j) = XVarCandidate(i, j)
                            Next
                        Next
                        XVarCandidate = EnlargedCandidate
                    End If

                Else
                    ' Skips the three lines plus the nPreviousMoments name lines of a non-matching
                    ' entry, so the next read lands on the next entry's name.
                    For i As Integer = 1 To nPreviousMoments + 3
                        LineInput(1)
                    Next

                End If

            Loop Until EOF(1)

            FileClose(1)

            ' The form is widened only when the list box received at least one entry.
            If idef > 0 Then
                With panel
                    .Width += XSizeEnlargeWidth
                End With
                Me.Width += XSizeEnlargeWidth
            End If

        End If

    End Sub

    ' ****************************************************************************************
    Private Sub lbPreviousXVarnames_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbPreviousXVarnames.SelectedIndexChanged
        ' ****************************************************************************************
        ' Selecting a previously recorded name of variable in the Library
    
        Dim VarIndexSelected As Integer = lbPreviousXVarnames.SelectedIndex

        For XVarIndex As Integer = 0 To Problem.nXVars - 1
            ' The selected index picks the candidate row, because rows and list items were added
            ' in the same order.
            dtXVarnames.Rows(XVarIndex).Item(1) = Me.XVarCandidate(VarIndexSelected, XVarIndex)
        Next

    End Sub

End Class
