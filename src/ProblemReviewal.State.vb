' Holds the setup, teardown and per-instance state of the ProblemReviewal form. The state covers
' flags, index trackers, arrays of panels and labels, and six named DataTables that are created
' empty with each instance.
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.Object
Imports System.Convert
Imports System.Data.SqlClient
Imports System.Text.Encoding
Imports System.Xml.XmlNode
Imports System.Xml.XPath


Partial Public Class ProblemReviewal
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer components are released only on an explicit Dispose, not during finalization,
        ' but the base cleanup always runs.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

    Dim FirstLoad As Boolean = True
    Dim ReviewingForm As Integer = -1
    Dim MyPanel(11) As Panel
    ''' <summary>
    ''' Set once when the instance is built, so later changes to Main.ItalianStyle do not reach this
    ''' form.
    ''' </summary>
    Dim DecimalSymbol As String = IIf(Main.ItalianStyle = True, ",", ".")
    Public ReviewalFormIndexCount As Integer = 11
    ''' <summary>
    ''' Upper bound 3 in each dimension gives a 4x4 grid of labels plus four mean labels.
    ''' </summary>
    Dim lblXDistrnMatrix(3, 3), lblXDistrnMean(3) As Label
    Dim ViewedPanel As Integer = -1
    Dim MuSymbol(1) As Label
    Dim BetaDispersionLargeSymbol(1) As Label
    Dim dtMX As New DataTable("XMeans4Reviewal")
    Dim dtPX As New DataTable("XPrec4Reviewal")
    Dim dtMD As New DataTable("BetaDesignMeans4Reviewal")
    Dim dtPD As New DataTable("BetaDesignPrec4Reviewal")
    Dim dtMA As New DataTable("BetaAnalysisMeans4Reviewal")
    Dim dtPA As New DataTable("BetaAnalysisPrec4Reviewal")

End Class
