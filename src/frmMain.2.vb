Option Strict On

Imports System.IO.Directory
Imports ZedGraph
Imports System.Math
Imports System.Drawing.Drawing2D

Partial Public Class frmMain

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Field initializers run before this body, so anything reached from InitializeComponent sees
    ''' the metric instance created at the AnchorAnalysis declaration. The assignment after it then
    ''' replaces that instance with a new metric one. Any reference taken during InitializeComponent
    ''' keeps pointing at the first object.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Initialize the analysis object.
        AnchorAnalysis = New clsAnchorAnalysis(Units.Metric)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ' Analysis and materials
    Public AnchorAnalysis As New clsAnchorAnalysis(Units.Metric)
    Public WindowList As New WindowList

    ''' <summary>
    ''' Starts True, so a newly created form holds no analysis result that counts as current.
    ''' </summary>
    Public AnalysisIsDirty As Boolean = True
    Public DRC As New clsDynamicCoefficients

    Public Enum Units
        Metric
        USCustomary
    End Enum

End Class
