' Holds part of this form's state: a menu item, a next-version number, an alert flag, and a user32
' ShowWindow import for showing windows without taking focus.
Imports System.Security
Imports WindowsApplication1.ClassConexion
Imports WindowsApplication1.ClassBDLocal

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormPrincipal
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents AgendarReunionesToolStripMenuItem As ToolStripMenuItem

    Dim VersionSiguiente As Integer


    Private Declare Function ShowWindow Lib "user32" Alias "ShowWindow" (ByVal handle As IntPtr, ByVal nCmdShow As Integer) As Integer
    ''' <summary>
    ''' ShowWindow command value that displays the window in its current state without activating
    ''' it, so keyboard focus stays where it was.
    ''' </summary>
    Const SW_SHOWNA = 8

    Dim banderaalerta As Boolean

End Class
