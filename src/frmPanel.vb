' Form class that holds fixed lookup tables for timebase, trigger-increment and voltage settings
' alongside an en-US culture, and releases its designer components when disposed.
Imports System.IO, System.Threading, System.Text, System.Globalization

Partial Public Class frmPanel
    Inherits System.Windows.Forms.Form


#Region "Private Members"
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A fixed en-US culture keeps the decimal separator a period whatever the machine's regional
    ''' settings are.
    ''' </summary>
    Private cinfo As CultureInfo = CultureInfo.CreateSpecificCulture("en-US")

    '   Timebase factor       us     ms      s
    Private factor() As Decimal = {0.001D, 1.0D, 1000}
    '   Timebase decimal places
    Private places() As Integer = {6, 5, 4, 3, 3, 2, 1, 0, 0, 0, 0, 0}
    '   Trigger Increments     us          ms          s
    Private incr() As Decimal = {0.000001D, 0.001D, 1.0D}
    ''' <summary>
    ''' Entries pair by index with power: resol(i) plus the power of ten in power(i) always totals
    ''' 3.
    ''' </summary>
    Private resol() As Integer = {3, 2, 1, 0}
    Private power() As Decimal = {1.0D, 10.0D, 100.0D, 1000.0D}

    Private toSec() As Decimal = {1.0D, 0.001D, 0.000001D}
    Private incrstr() As String = {"us", "ms", "s"}
    Private max() As Decimal = {900.0D, 900000.0D, 900000000.0D}

    Private vf() As Decimal = {1000.0D, 1.0D}
    Private vp() As Integer = {3, 0}
    Private vi() As Decimal = {0.001D, 1.0D}
    Private vmxo() As Decimal = {5.0D, 5000.0D}
    Private vmno() As Decimal = {-5.0D, -5000.0D}
    ''' <summary>
    ''' Each limit here is twice the matching vmxo entry, and vmn holds the same values negated.
    ''' </summary>
    Private vmx() As Decimal = {10.0D, 10000.0D}
    Private vmn() As Decimal = {-10, -10000.0D}

    ' Each read of My.Resources.warning_30 makes a new Bitmap, so the timing checks show this one
    ' and recognise it.
    Private warningImage As Bitmap = My.Resources.warning_30

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even when components.Dispose throws.
        Try
            If disposing AndAlso (components IsNot Nothing) Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
