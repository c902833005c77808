' The designer-side half of a Windows Forms form. It declares the screen's controls: Janus docking
' panels and their inner containers, two GridEX grids, calendar combos, check boxes, buttons, text
' boxes and labels. It also declares a dbZalsarex component and the Dispose override that releases
' them. All controls are declared Friend WithEvents, so event handlers in the other partial part
' of the class can attach with Handles clauses. Non-visual components are collected in the
' components container, and that container is released when the form is disposed.
Imports Zalsarex.Kit
Imports Janus.Windows.GridEX
Imports Zalsarex.AdvancedFind

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmModificaLotto
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The panel manager owns the docking layout. Each UIPanel declared below is paired with a
    ''' UIPanelInnerContainer that hosts the controls shown inside that panel, and UIPanelGroup
    ''' members group panels together.
    ''' </summary>
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents uiPanel1 As Janus.Windows.UI.Dock.UIPanelGroup
    ''' <summary>
    ''' A single visual style manager lets the Janus controls on this form share one look instead of
    ''' each being styled separately.
    ''' </summary>
    Friend WithEvents VisualStyleManager1 As Janus.Windows.Common.VisualStyleManager
    Friend WithEvents pnlLotto As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents pnlLottoContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents pnlOrigine As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents pnlOrigineContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanel2 As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uiPanel0 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel0Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents pnlNuovoLotto As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents pnlNuovoLottoContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents pnlLotti As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents pnlLottiContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    ''' <summary>
    ''' A Janus GridEX grid. Because it is declared WithEvents, its row and cell events can be
    ''' handled in the other partial part of the class.
    ''' </summary>
    Friend WithEvents grdTrasformazioni As Janus.Windows.GridEX.GridEX
    ''' <summary>
    ''' A component of type dbZalsarex, declared WithEvents so its events can be handled from the
    ''' form's code.
    ''' </summary>
    Friend WithEvents DbZalsarex1 As dbZalsarex
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' The two CalendarCombo controls here are Janus date pickers, so their values are read as
    ''' dates rather than parsed from text.
    ''' </summary>
    Friend WithEvents dtaScadenza As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents dtaProduzione As Janus.Windows.CalendarCombo.CalendarCombo
    ''' <summary>
    ''' A Janus UICheckBox. Its checked state is read and changed by code in the other partial part
    ''' of the class.
    ''' </summary>
    Friend WithEvents chkLottoEsaurito As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtQuantitaresidua As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtLotto As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtQuantita As System.Windows.Forms.TextBox
    Friend WithEvents cmdCercaArticolo As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtGestionale As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbArticolo As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtIDRicetta As System.Windows.Forms.TextBox
    Friend WithEvents cmdScegliRicetta As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtRicetta As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtIDLotto As System.Windows.Forms.TextBox
    Friend WithEvents txtMesiScadenza As System.Windows.Forms.TextBox
    Friend WithEvents txtCodifica As System.Windows.Forms.TextBox
    Friend WithEvents txtResa As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Janus UIComboBox, distinct from the standard WinForms ComboBox declared above as
    ''' cmbArticolo.
    ''' </summary>
    Friend WithEvents cmbStato As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents pnlLottiIn As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents pnlLottiInContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    ''' <summary>
    ''' The second GridEX grid on the form, separate from grdTrasformazioni.
    ''' </summary>
    Friend WithEvents grdLotto As Janus.Windows.GridEX.GridEX
    Friend WithEvents txtResaPerGiro As System.Windows.Forms.TextBox
    Friend WithEvents chkLottoSenzaRicetta As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents JanusSuperTip1 As Janus.Windows.Common.JanusSuperTip
    Friend WithEvents txtPrefissoLotto As System.Windows.Forms.TextBox
    Friend WithEvents btnAnnulla As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnAggiungiAltroIngrediente As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdEliminaAssociazione As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnConferma As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCreaLottoSuccessivo As Janus.Windows.EditControls.UIButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtQtaEffettivaOriginale As System.Windows.Forms.TextBox
    Friend WithEvents txtEtichettaTipo As System.Windows.Forms.TextBox
    Friend WithEvents chkLavorazioneConclusa As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtGiri As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Janus UIGroupBox. The four check boxes and two buttons declared after it are also Janus
    ''' edit controls.
    ''' </summary>
    Friend WithEvents grpStatoLotto As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents cmdChiudiStato As Janus.Windows.EditControls.UIButton
    Friend WithEvents chkEvento4 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkEvento3 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkEvento2 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkEvento1 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents cmdApriStato As Janus.Windows.EditControls.UIButton

    '********************** DICHIARAZIONI **********************

    ' Boolean che indica se la form è in fase di avvio
    Private blnInAvvio As Boolean

    ' Boolean che indica se le dimensioni delle colonne sono state impostate
    Private blnDimensioniColonneImpostate As Boolean

    ' List che conterrà le larghezze di default delle colonne
    Private lstLarghezzaColonneDefault As List(Of Integer)

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' When disposing is False, the call comes from finalization, and managed components
            ' must not be touched then. The Nothing check covers the case where no non-visual
            ' component was ever added to the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Dispose releases the form's window handle and its child controls, so it
            ' must run whatever happens to the components container.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
