Imports System.Drawing.Text
Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    '==============================================================
    '----------------------Hauptklasse-------------------
    '==============================================================

    Dim x_merken, y_merken As Single
    ''' <summary>
    ''' Class-level Dim fields are private to FormMain, and each Single starts at 0 until some code
    ''' in the form assigns it.
    ''' </summary>
    Dim x_diff, y_diff As Single
    Dim x_down, y_down As Single

    ''' <summary>
    ''' This Integer is private and holds 0 until assigned.
    ''' </summary>
    Dim anzahlMusterbuttons As Integer

    ''' <summary>
    ''' The String stays Nothing until assigned, so any code that reads it must allow for that.
    ''' </summary>
    Dim filename As String

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

End Class
