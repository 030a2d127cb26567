' Holds the designer-managed half of the MonthDays user control: disposal of designer components,
' the labels that show numbered day cells and a month caption, and fields shared with the rest of
' the class. The public fields let other code give the control a date and references to a
' frmCurMonth and a frmDirectReminder before using it.
Option Strict On

Imports System.Diagnostics.Debug
Imports System.Threading
Imports System.Resources


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MonthDays
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is only created when the designer adds non-visual components,
        ' so it can be Nothing; when disposing is False nothing managed is touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base UserControl then disposes its child controls, including every label below.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in this partial class attach to these labels'
    ''' events.
    ''' </summary>
    Friend WithEvents lblDay25 As System.Windows.Forms.Label
    Friend WithEvents lblDay24 As System.Windows.Forms.Label
    Friend WithEvents lblDay23 As System.Windows.Forms.Label
    Friend WithEvents lblDay22 As System.Windows.Forms.Label
    Friend WithEvents lblDay35 As System.Windows.Forms.Label
    Friend WithEvents lblDay34 As System.Windows.Forms.Label
    Friend WithEvents lblDay33 As System.Windows.Forms.Label
    Friend WithEvents lblDay32 As System.Windows.Forms.Label
    Friend WithEvents lblDay31 As System.Windows.Forms.Label
    Friend WithEvents lblDay30 As System.Windows.Forms.Label
    Friend WithEvents lblDay29 As System.Windows.Forms.Label
    Friend WithEvents lblDay42 As System.Windows.Forms.Label
    Friend WithEvents lblDay41 As System.Windows.Forms.Label
    Friend WithEvents lblDay40 As System.Windows.Forms.Label
    Friend WithEvents lblDay39 As System.Windows.Forms.Label
    Friend WithEvents lblDay38 As System.Windows.Forms.Label
    Friend WithEvents lblDay37 As System.Windows.Forms.Label
    Friend WithEvents lblDay36 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents lblDisplayMonth As System.Windows.Forms.Label

    ''' <summary>
    ''' DateTime is a value type, so this holds DateTime.MinValue until something assigns it.
    ''' </summary>
    Public curFecha As DateTime
    ''' <summary>
    ''' Stays Nothing until outside code assigns it.
    ''' </summary>
    Public wrapper As frmCurMonth
    ''' <summary>
    ''' Dim at class level makes both colors Private; they hold Color.Empty until assigned.
    ''' </summary>
    Dim lblBackColor As Drawing.Color
    Dim lblForeColor As Drawing.Color
    Public DRForm As frmDirectReminder
End Class
