' Declares the designer-managed half of a Windows Forms dialog: the controls, docking panels,
' grids and data components it hosts, and the cleanup that releases them. Janus docking panels
' (panel groups, panels and their inner containers) build the layout, under one panel manager.
' Text boxes, combo boxes, calendar combos and check boxes hold the editable values. A typed
' dataset, a BindingSource and a table adapter make up the data components. Dispose releases the
' components container before handing off to the base Form, and a few private fields below the
' designer region hold form-level state.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAddLotto
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Runs when the form is disposed; disposing is True for an explicit Dispose call and False
    ''' from the finalizer, when managed objects must not be touched.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when the designer registered no container-owned components,
            ' so the check avoids a NullReferenceException.
            If disposing AndAlso Not (components Is Nothing) Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally means the base Form still releases its handle and child controls
            ' even if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Drives docking for the Janus panels declared below: panel groups hold panels, and each
    ''' panel's controls sit in its matching inner container.
    ''' </summary>
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents uiPanel1 As Janus.Windows.UI.Dock.UIPanelGroup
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
    ''' Instance of the typed dataset; its tables hold in memory the rows the table adapter loads.
    ''' </summary>
    Friend WithEvents DbZalsarex1 As Zalsarex.dbZalsarex
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' These calendar combos carry their values as dates rather than free text, so no string
    ''' parsing is needed to read them.
    ''' </summary>
    Friend WithEvents dtaScadenza As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents dtaProduzione As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents chkLottoEsaurito As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtQuantitaresidua As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtLotto As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtQuantita As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdCercaArticolo As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtGestionale As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbArticolo As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Despite the Trasformazioni name, this is typed as the Lotto_Lotto adapter, so it works
    ''' against that table of the typed dataset.
    ''' </summary>
    Friend WithEvents TrasformazioniTableAdapter As Zalsarex.dbZalsarexTableAdapters.Lotto_LottoTableAdapter
    Friend WithEvents txtIDRicetta As System.Windows.Forms.TextBox
    Friend WithEvents cmdScegliRicetta As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtRicetta As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtIDLotto As System.Windows.Forms.TextBox
    Friend WithEvents txtResa As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtCodifica As System.Windows.Forms.TextBox
    Friend WithEvents txtMesiScadenza As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtResaPerGiro As System.Windows.Forms.TextBox
    Friend WithEvents cmbStato As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents pnlLottiIn As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel3Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    ''' <summary>
    ''' Two Janus grids: grdLotto and grdTrasformazioni are separate controls, each with its own
    ''' data and layout.
    ''' </summary>
    Friend WithEvents grdLotto As Janus.Windows.GridEX.GridEX
    Friend WithEvents grdTrasformazioni As Janus.Windows.GridEX.GridEX
    Friend WithEvents chkLottoSenzaRicetta As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtPrefissoLotto As System.Windows.Forms.TextBox
    Friend WithEvents txtSottocategoria As System.Windows.Forms.TextBox
    Friend WithEvents btnConferma As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdEliminaAssociazione As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnAnnulla As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnAggiungiAltroIngrediente As Janus.Windows.EditControls.UIButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtQtaOGiri As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnCreaLottoSuccessivo As Janus.Windows.EditControls.UIButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtQtaEffettivaOriginale As System.Windows.Forms.TextBox
    Friend WithEvents txtEtichettaTipo As System.Windows.Forms.TextBox
    Friend WithEvents grpStatoLotto As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents cmdChiudiStato As Janus.Windows.EditControls.UIButton
    Friend WithEvents chkEvento4 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkEvento3 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkEvento2 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkEvento1 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents cmdApriStato As Janus.Windows.EditControls.UIButton
#End Region

    ''' <summary>
    ''' Boolean fields start False, so this flag and the two after it read False until code sets
    ''' them.
    ''' </summary>
    Private blnInAvvio As Boolean
    Private blnValoriModificatiCambiata As Boolean
    Private blnDimensioniColonneImpostate As Boolean

    ''' <summary>
    ''' Starts as Nothing, so it must be created before anything is added or read, or a
    ''' NullReferenceException follows.
    ''' </summary>
    Private lstLarghezzaColonneDefault As List(Of Integer)


    ''' <summary>
    ''' Also False by default until set.
    ''' </summary>
    Private blnNonChiedereCambioCodice As Boolean


End Class
