' Defines the main window's control fields and its construction and disposal steps. The
' constructor calls InitializeComponent. Dispose releases the component container before the base
' form cleans up. The WithEvents fields hold the picture boxes, list box, button, label, tooltip
' and menu items the form works with.
Imports System.Data.SQLite

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class MainFrm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Skips the container when disposal comes from the finalizer (disposing False) or when
            ' no container was ever assigned.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents, so any Handles clause on these fields attaches when a control is
    ''' assigned and detaches when the field is reassigned.
    ''' </summary>
    Friend WithEvents pb_F4 As PictureBox
    Friend WithEvents pb_F3 As PictureBox
    Friend WithEvents pb_F8 As PictureBox
    Friend WithEvents pb_F2 As PictureBox
    Friend WithEvents pb_G1 As PictureBox
    Friend WithEvents pb_G9 As PictureBox
    Friend WithEvents pb_G7 As PictureBox
    Friend WithEvents pb_G6 As PictureBox
    Friend WithEvents pb_G5 As PictureBox
    Friend WithEvents pb_G4 As PictureBox
    Friend WithEvents pb_G3 As PictureBox
    Friend WithEvents pb_G8 As PictureBox
    Friend WithEvents pb_G2 As PictureBox
    Friend WithEvents WasteBin As PictureBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btn_new_game As PictureBox
    Friend WithEvents lst_log As ListBox
    Friend WithEvents btn_clear As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents ToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents pb_temp As PictureBox
    Friend WithEvents ghost As PictureBox
End Class
