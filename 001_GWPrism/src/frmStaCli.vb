' Partial form whose constructor runs InitializeComponent to create its controls, whose Dispose
' releases the designer's component container before the base form, and whose WithEvents label
' fields give the rest of the class handles to the labels it displays.
Partial Public Class frmStaCli
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    Public Sub New()
        ' The base Form must be constructed before InitializeComponent fills in the fields
        ' declared below.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit dispose releases the container; finalizer calls, where disposing is
        ' False, must not touch other managed objects.
        If disposing Then
            ' components stays Nothing when the designer added no container-owned items, so it is
            ' checked first.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths, so the window and base resources are freed either way.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These fields stay Nothing until InitializeComponent assigns them, and WithEvents lets
    ''' Handles clauses bind to their events.
    ''' </summary>
    Friend WithEvents lblAnnualWetD As System.Windows.Forms.Label
    Friend WithEvents lblAnnualMeanPrec As System.Windows.Forms.Label
    Friend WithEvents lblNumWetD12 As System.Windows.Forms.Label
    Friend WithEvents lblNumWetD11 As System.Windows.Forms.Label
    Friend WithEvents lblNumWetD10 As System.Windows.Forms.Label
    Friend WithEvents lblNumWetD9 As System.Windows.Forms.Label
    Friend WithEvents lblNumWetD8 As System.Windows.Forms.Label
    Friend WithEvents lblNumWetD7 As System.Windows.Forms.Label
    Friend WithEvents lblNumWetD6 As System.Windows.Forms.Label
    Friend WithEvents lblNumWetD5 As System.Windows.Forms.Label
    Friend WithEvents lblNumWetD4 As System.Windows.Forms.Label
    Friend WithEvents lblNumWetD3 As System.Windows.Forms.Label
    Friend WithEvents lblNumWetD2 As System.Windows.Forms.Label
    Friend WithEvents lblNumWetD1 As System.Windows.Forms.Label
    Friend WithEvents lblMeanP12 As System.Windows.Forms.Label
    Friend WithEvents lblMeanP11 As System.Windows.Forms.Label
    Friend WithEvents lblMeanP10 As System.Windows.Forms.Label
    Friend WithEvents lblMeanP9 As System.Windows.Forms.Label
    Friend WithEvents lblMeanP8 As System.Windows.Forms.Label
#End Region
End Class
