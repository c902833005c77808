' Designer half of a Windows form: the constructor builds its controls through
' InitializeComponent, and Dispose releases the designer's component container before the base
' form.
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX.EditControls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDocumento
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Runs only on explicit disposal, and components may be Nothing when the designer added
        ' none.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private CodiceDocumento As Long
    Private CodiceMovimentoDaAggiornare As Long
    Private Modifica As Boolean
    Private DocumentoCreato As Boolean
    Private righePicking As List(Of frmRilevaPicking.picking)

    ''' <summary>
    ''' Starts as an empty string rather than Nothing.
    ''' </summary>
    Private CreatodaOrdine As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
