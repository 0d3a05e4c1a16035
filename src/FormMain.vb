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
    ''' These Single fields start at 0. Any difference taken before the first assignment is measured
    ''' from the origin.
    ''' </summary>
    Dim x_diff, y_diff As Single
    Dim x_down, y_down As Single

    ''' <summary>
    ''' Starts at 0 until it is set. Code that divides by it or loops up to it needs that case
    ''' handled.
    ''' </summary>
    Dim anzahlMusterbuttons As Integer

    ''' <summary>
    ''' filename starts as Nothing, not as an empty string. A check for an unset name has to cover
    ''' Nothing, for example with String.IsNullOrEmpty.
    ''' </summary>
    Dim filename As String

    ''' <summary>
    ''' This field stays Nothing unless something assigns it, so code that disposes it must test for
    ''' Nothing first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

End Class
