' Holds form-wide flags and size values shared by this partial class, builds the controls in its
' constructor and disposes its container of components.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Globalization.CultureInfo

Imports C1.Win.C1FlexGrid
Imports Microsoft.Win32
Imports TXTextControl

Partial Public Class frmKochrezepte
    Inherits System.Windows.Forms.Form

    Dim feldEd As Boolean = False
    Dim AlteBreite As Single = 1024, AlteHoehe As Single = 700
    Dim SizeFaktor As Single = 1
    Dim noResize As Boolean = True

    Dim fLoad As Boolean = False
    Dim formLoad As Boolean = True
    Dim NoAktivate As Boolean = False

    Dim BildW As Integer = 300

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are only released on an explicit Dispose call, not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is still disposed if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
