Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose; on the finalizer path
        ' (disposing False) other managed objects must not be touched. components is Nothing if
        ' InitializeComponent never ran.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call must run on both paths, because it releases the window handle and the
        ' child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ButtonBarGroup1 As Janus.Windows.ButtonBar.ButtonBarGroup = New Janus.Windows.ButtonBar.ButtonBarGroup()
        Dim ButtonBarGroup2 As Janus.Windows.ButtonBar.ButtonBarGroup
        Dim ButtonBarGroup3 As Janus.Windows.ButtonBar.ButtonBarGroup
        Dim ButtonBarItem1 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
        Dim ButtonBarItem2 As Janus.Windows.ButtonBar.ButtonBarItem
        Dim ButtonBarItem3 As Janus.Windows.ButtonBar.ButtonBarItem
        Dim ButtonBarItem4 As Janus.Windows.ButtonBar.ButtonBarItem
        Dim ButtonBarItem5 As Janus.Windows.ButtonBar.ButtonBarItem
        Dim ButtonBarItem6 As Janus.Windows.ButtonBar.ButtonBarItem
        Dim ButtonBarItem7 As Janus.Windows.ButtonBar.ButtonBarItem
        Dim ButtonBarItem8 As Janus.Windows.ButtonBar.ButtonBarItem
        Dim ButtonBarItem9 As Janus.Windows.ButtonBar.ButtonBarItem
        Dim ButtonBarItem10 As Janus.Windows.ButtonBar.ButtonBarItem
        Dim ButtonBarItem11 As Janus.Windows.ButtonBar.ButtonBarItem
        Dim ButtonBarItem12 As Janus.Windows.ButtonBar.ButtonBarItem
        Dim ButtonBarItem13 As Janus.Windows.ButtonBar.ButtonBarItem
        Dim ButtonBarItem14 As Janus.Windows.ButtonBar.ButtonBarItem
        Dim ButtonBarItem15 As Janus.Windows.ButtonBar.ButtonBarItem
        Dim ButtonBarItem16 As Janus.Windows.ButtonBar.ButtonBarItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        ButtonBarItem2 = New Janus.Windows.ButtonBar.ButtonBarItem()
        ButtonBarItem3 = New Janus.Windows.ButtonBar.ButtonBarItem()
        ButtonBarItem4 = New Janus.Windows.ButtonBar.ButtonBarItem()
        ButtonBarItem5 = New Janus.Windows.ButtonBar.ButtonBarItem()
        ButtonBarItem6 = New Janus.Windows.ButtonBar.ButtonBarItem()
        ButtonBarGroup2 = New Janus.Windows.ButtonBar.ButtonBarGroup()
        ButtonBarItem7 = New Janus.Windows.ButtonBar.ButtonBarItem()
        ButtonBarItem8 = New Janus.Windows.ButtonBar.ButtonBarItem()
        ButtonBarItem9 = New Janus.Windows.ButtonBar.ButtonBarItem()
        ButtonBarItem10 = New Janus.Windows.ButtonBar.ButtonBarItem()
        ButtonBarGroup3 = New Janus.Windows.ButtonBar.ButtonBarGroup()
        ButtonBarItem11 = New Janus.Windows.ButtonBar.ButtonBarItem()
        ButtonBarItem12 = New Janus.Windows.ButtonBar.ButtonBarItem()
        ButtonBarItem13 = New Janus.Windows.ButtonBar.ButtonBarItem()
        ButtonBarItem14 = New Janus.Windows.ButtonBar.ButtonBarItem()
        ButtonBarItem15 = New Janus.Windows.ButtonBar.ButtonBarItem()
        ButtonBarItem16 = New Janus.Windows.ButtonBar.ButtonBarItem()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FinestreMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonBar1 = New Janus.Windows.ButtonBar.ButtonBar()
        Me.MenuStrip.SuspendLayout()
        CType(Me.ButtonBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.BackColor = System.Drawing.Color.Silver
        Me.MenuStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.HelpMenu, Me.FinestreMenu})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.FinestreMenu
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(826, 24)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(37, 20)
        Me.FileMenu.Text = "&File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(94, 22)
        Me.ExitToolStripMenuItem.Text = "Esci"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(40, 20)
        Me.HelpMenu.Text = "&Info"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.AboutToolStripMenuItem.Text = "&About ..."
        '
        'FinestreMenu
        '
        Me.FinestreMenu.Name = "FinestreMenu"
        Me.FinestreMenu.Size = New System.Drawing.Size(60, 20)
        Me.FinestreMenu.Text = "Finestre"
        '
        'ButtonBar1
        '
        Me.ButtonBar1.Dock = System.Windows.Forms.DockStyle.Left
        ButtonBarItem1.Image = CType(resources.GetObject("ButtonBar1_Item_0_0.Image"), System.Drawing.Image)
        ButtonBarItem1.Key = "btnClienti"
        ButtonBarItem1.Text = "Clienti / Fornitori"
        ButtonBarItem2.Icon = CType(resources.GetObject("ButtonBar1_Item_0_1.Icon"), System.Drawing.Icon)
        ButtonBarItem2.Key = "btnArticoli"
        ButtonBarItem2.Text = "Articoli"
        ButtonBarItem3.Image = CType(resources.GetObject("ButtonBar1_Item_0_2.Image"), System.Drawing.Image)
        ButtonBarItem3.Key = "btnBarcode"
        ButtonBarItem3.Text = "Barcode"
        ButtonBarItem4.Image = CType(resources.GetObject("ButtonBar1_Item_0_3.Image"), System.Drawing.Image)
        ButtonBarItem4.Key = "btnListini"
        ButtonBarItem4.Text = "Listini"
        ButtonBarItem5.Icon = CType(resources.GetObject("ButtonBar1_Item_0_4.Icon"), System.Drawing.Icon)
        ButtonBarItem5.Key = "btnGiacenze"
        ButtonBarItem5.Text = "Giacenze"
        ButtonBarItem6.Icon = CType(resources.GetObject("ButtonBar1_Item_0_5.Icon"), System.Drawing.Icon)
        ButtonBarItem6.Key = "btnRicette"
        ButtonBarItem6.Text = "Ricette"
        ButtonBarGroup1.Items.AddRange(New Janus.Windows.ButtonBar.ButtonBarItem() {ButtonBarItem1, ButtonBarItem2, ButtonBarItem3, ButtonBarItem4, ButtonBarItem5, ButtonBarItem6})
        ButtonBarGroup1.Key = "Anagrafiche"
        ButtonBarGroup1.Text = "Anagrafiche"
        ButtonBarItem7.Image = CType(resources.GetObject("ButtonBar1_Item_1_0.Image"), System.Drawing.Image)
        ButtonBarItem7.Key = "btnOrdini"
        ButtonBarItem7.Text = "Ordini"
        ButtonBarItem8.Image = CType(resources.GetObject("ButtonBar1_Item_1_1.Image"), System.Drawing.Image)
        ButtonBarItem8.Key = "btnDocumenti"
        ButtonBarItem8.Text = "Documenti"
        ButtonBarItem9.Image = CType(resources.GetObject("ButtonBar1_Item_1_2.Image"), System.Drawing.Image)
        ButtonBarItem9.Key = "btnPicking"
        ButtonBarItem9.Text = "Picking"
        ButtonBarItem10.Image = CType(resources.GetObject("ButtonBar1_Item_1_3.Image"), System.Drawing.Image)
        ButtonBarItem10.Key = "btnMagazzino"
        ButtonBarItem10.Text = "Magazzino"
        ButtonBarGroup2.Items.AddRange(New Janus.Windows.ButtonBar.ButtonBarItem() {ButtonBarItem7, ButtonBarItem8, ButtonBarItem9, ButtonBarItem10})
        ButtonBarGroup2.Key = "Documenti"
        ButtonBarGroup2.Text = "Documenti"
        ButtonBarItem11.Icon = CType(resources.GetObject("ButtonBar1_Item_2_0.Icon"), System.Drawing.Icon)
        ButtonBarItem11.Key = "btnMP"
        ButtonBarItem11.Text = "Materie Prime"
        ButtonBarItem12.Icon = CType(resources.GetObject("ButtonBar1_Item_2_1.Icon"), System.Drawing.Icon)
        ButtonBarItem12.Key = "btnLotti"
        ButtonBarItem12.Text = "Lotto"
        ButtonBarItem13.Image = CType(resources.GetObject("ButtonBar1_Item_2_2.Image"), System.Drawing.Image)
        ButtonBarItem13.ImageAlignment = Janus.Windows.ButtonBar.Alignment.Far
        ButtonBarItem13.Key = "btnPF"
        ButtonBarItem13.Text = "Prodotti Finiti"
        ButtonBarItem14.Icon = CType(resources.GetObject("ButtonBar1_Item_2_3.Icon"), System.Drawing.Icon)
        ButtonBarItem14.ImageAlignment = Janus.Windows.ButtonBar.Alignment.Far
        ButtonBarItem14.Key = "btnTrasformazioni"
        ButtonBarItem14.Text = "Trasformazioni"
        ButtonBarItem14.Visible = False
        ButtonBarItem15.Icon = CType(resources.GetObject("ButtonBar1_Item_2_4.Icon"), System.Drawing.Icon)
        ButtonBarItem15.Key = "btnDocumentiCorrelati"
        ButtonBarItem15.Text = "Documenti correlati"
        ButtonBarItem16.Icon = CType(resources.GetObject("ButtonBar1_Item_2_5.Icon"), System.Drawing.Icon)
        ButtonBarItem16.Key = "btnLottiInLavorazione"
        ButtonBarItem16.Text = "Lotti in Lavorazione"
        ButtonBarGroup3.Items.AddRange(New Janus.Windows.ButtonBar.ButtonBarItem() {ButtonBarItem11, ButtonBarItem12, ButtonBarItem13, ButtonBarItem14, ButtonBarItem15, ButtonBarItem16})
        ButtonBarGroup3.Key = "Lotti"
        ButtonBarGroup3.Text = "Lotti"
        Me.ButtonBar1.Groups.AddRange(New Janus.Windows.ButtonBar.ButtonBarGroup() {ButtonBarGroup1, ButtonBarGroup2, ButtonBarGroup3})
        Me.ButtonBar1.Location = New System.Drawing.Point(0, 24)
        Me.ButtonBar1.Name = "ButtonBar1"
        Me.ButtonBar1.Size = New System.Drawing.Size(75, 800)
        Me.ButtonBar1.TabIndex = 8
        Me.ButtonBar1.Text = "ButtonBar1"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(826, 824)
        Me.Controls.Add(Me.ButtonBar1)
        Me.Controls.Add(Me.MenuStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "frmMain"
        Me.Text = "Gestione Vendite"
        Me.ToolTip.SetToolTip(Me, "Crea documento da Picking")
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        CType(Me.ButtonBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    ''' <summary>
    ''' MenuStrip is also the form's MainMenuStrip and holds File, Info and Finestre in that order.
    ''' Because it is added to Controls after ButtonBar1, it sits later in the collection and is
    ''' docked first, so it spans the full width and the left-docked bar begins below it at y 24.
    ''' </summary>
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' WithEvents lets a method of this class bind to this item's Click through a Handles clause;
    ''' renaming the field breaks any such clause.
    ''' </summary>
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The ToolTip is created with the components container, so the Dispose above releases it.
    ''' </summary>
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' The text "Esci" has no ampersand, so this item, the only one under File, has no mnemonic
    ''' key.
    ''' </summary>
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' "&amp;File" gives Alt+F; the menu's one child is ExitToolStripMenuItem, added through
    ''' DropDownItems.
    ''' </summary>
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The bar is docked left at width 75 and holds three groups keyed Anagrafiche, Documenti and
    ''' Lotti. Items are told apart by their Key strings, such as btnClienti or btnPicking, so
    ''' changing a Key changes what any key-based match sees. The btnTrasformazioni item starts
    ''' hidden. Item images load from resource names built as group index then item index, for
    ''' example ButtonBar1_Item_2_3, so reordering items must keep the resources in step.
    ''' </summary>
    Friend WithEvents ButtonBar1 As Janus.Windows.ButtonBar.ButtonBar
    ''' <summary>
    ''' The menu strip names this item as its MdiWindowListItem, so Windows Forms adds an entry here
    ''' for each open child window. It has to stay in MenuStrip for that list to appear.
    ''' </summary>
    Friend WithEvents FinestreMenu As System.Windows.Forms.ToolStripMenuItem


#Region "Dichiarazione variabili"
    ''' <summary>
    ''' A Boolean field starts False and stays so until some code sets it.
    ''' </summary>
    Public blnTestErrato As Boolean
    ''' <summary>
    ''' Like the flag above, this starts False until assigned.
    ''' </summary>
    Public AVVIO_MODALITA_UTENTE As Boolean

    ''' <summary>
    ''' These are the only two recipe state codes declared here. Keeping them as constants keeps
    ''' every comparison on the same spelling.
    ''' </summary>
    Public Const RICETTA_STATO_ATTIVO As String = "ATT"
    ''' <summary>
    ''' VB's = on strings follows Option Compare, Binary by default, so a stored "att" or "dep"
    ''' would not match these codes.
    ''' </summary>
    Public Const RICETTA_STATO_DEPRECATO As String = "DEP"

    ''' <summary>
    ''' These are the two installation types declared here; under the default binary comparison a
    ''' setting read as "Tablet" matches neither.
    ''' </summary>
    Public Const TIPOINSTALLAZIONE_TABLET As String = "TABLET"
    Public Const TIPOINSTALLAZIONE_PC As String = "PC"

    ''' <summary>
    ''' The base price list is identified by code 0. The constant is a Long, so comparisons with
    ''' Integer codes widen rather than overflow.
    ''' </summary>
    Public Const CODICE_LISTINO_BASE As Long = 0

    ''' <summary>
    ''' These are grid sizes in pixels. A row is never shorter than 36, and 200 is the width used
    ''' for a medium column.
    ''' </summary>
    Public Const ALTEZZA_RIGA_MINIMA As Integer = 36
    Public Const LARGHEZZA_COLONNA_MEDIA As Integer = 200

    ''' <summary>
    ''' While unassigned this is Nothing. VB's = compares Nothing without throwing, so it then
    ''' matches neither installation constant, but calling a method such as ToUpper on it would
    ''' throw.
    ''' </summary>
    Public CFG_strTipoInstallazione As String

    ''' <summary>
    ''' These commands are shared form-wide and reused. An SqlCommand keeps its Parameters
    ''' collection and values between executions, so every parameter must be set before each run.
    ''' Each command is bound to one connection, and when that connection has an active transaction,
    ''' the command's Transaction property must point to that same transaction or execution fails.
    ''' </summary>
    Public cmdLeggiMovimenti As SqlCommand
    ''' <summary>
    ''' Every command field starts as Nothing, so each must be created and given a connection before
    ''' first use; executing one that was never assigned raises NullReferenceException.
    ''' </summary>
    Public cmdLeggiMovimento As SqlCommand
    Public cmdAggiungiMovimenti As SqlCommand
    Public cmdAggiungiMovimentiPerTrasformazione As SqlCommand
    Public cmdModificaMovimenti As SqlCommand
    Public cmdLeggiMovimentiDaLottoArticolo As SqlCommand
    Public cmdCancellaMovimenti As SqlCommand
    Public cmdLeggiMovimentiMagazzino As SqlCommand
    Public cmdLeggiMovimentiMagazzinoDaData As SqlCommand

    ''' <summary>
    ''' Reading a counter and writing it back are separate commands, so together they form one
    ''' atomic step only when both run inside the same transaction.
    ''' </summary>
    Public cmdCercaProgressivo As SqlCommand
    Public cmdSettaProgressivo As SqlCommand

    ''' <summary>
    ''' Client reads, writes and the document and order counts are separate commands; the counts
    ''' give a per-client figure that can be checked before cmdCancellaCliente runs.
    ''' </summary>
    Public cmdLeggiClienti As SqlCommand
    Public cmdLeggiClientiPerTipo As SqlCommand
    Public cmdLeggiFornitori As SqlCommand
    Public cmdLeggiCliente As SqlCommand
    Public cmdCancellaCliente As SqlCommand
    Public cmdInserisciCliente As SqlCommand
    Public cmdModificaCliente As SqlCommand
    Public cmdLeggiNumeroDocumentiCliente As SqlCommand
    Public cmdLeggiNumeroOrdiniCliente As SqlCommand

    ''' <summary>
    ''' These commands map between the local code and the code kept in the management system, in
    ''' both directions through separate commands.
    ''' </summary>
    Public cmdGetCodiceFromCodiceGestionale As SqlCommand
    Public cmdModificaClienteImport As SqlCommand
    Public cmdImpostaFilialeCliente As SqlCommand

    ''' <summary>
    ''' Picking rows are read from a document's movements and written by cmdInserisciPicking as
    ''' separate executions, so a partial failure leaves earlier rows in place unless a transaction
    ''' wraps them.
    ''' </summary>
    Public cmdLeggiMovimentiDocumentoPerPicking As SqlCommand
    Public cmdInserisciPicking As SqlCommand
    Public cmdLeggiCodiceScontriniPicking As SqlCommand

    ''' <summary>
    ''' Order headers and order rows use separate commands. Saving an order with its rows takes
    ''' several executions that share one outcome only when all of them carry the same transaction.
    ''' </summary>
    Public cmdLeggiHeadersOrdine As SqlCommand
    Public cmdLeggiHeaderOrdine As SqlCommand
    Public cmdInserisciHeaderOrdine As SqlCommand
    Public cmdCancellaHeaderOrdine As SqlCommand
    Public cmdModificaHeaderOrdine As SqlCommand

    ''' <summary>
    ''' The two ByCodiceArticolo update commands act on rows matched by article code rather than by
    ''' row identity.
    ''' </summary>
    Public cmdLeggiMovimentiOrdine As SqlCommand
    Public cmdLeggiMovimentoOrdinePerCodiceArticolo As SqlCommand
    Public cmdModificaMovimentoOrdinePerCodiceArticolo As SqlCommand
    Public cmdModificaQuatitaConfermataMovimentoOrdinePerCodiceArticolo As SqlCommand
    Public cmdInserisciMovimentoOrdine As SqlCommand
    Public cmdCancellaMovimentoOrdine As SqlCommand
    Public cmdModificaMovimentoOrdine As SqlCommand
    Public cmdAggiornaStatoBolle As SqlCommand

    ''' <summary>
    ''' Document headers follow the same split as orders, with separate commands for the notes, the
    ''' client, the linked order and the total package count. Each one changes only its own fields.
    ''' </summary>
    Public cmdRigheDocumentiDaEsportare As SqlCommand
    Public cmdLeggiHeadersDocumentoDaEsportare As SqlCommand
    Public cmdLeggiHeadersDocumento As SqlCommand
    Public cmdLeggiHeaderDocumento As SqlCommand
    Public cmdInserisciHeaderDocumento As SqlCommand
    Public cmdCancellaHeaderDocumento As SqlCommand
    Public cmdModificaHeaderDocumento As SqlCommand
    Public cmdModificaNoteHeaderDocumento As SqlCommand
    Public cmdSettaHeaderOrdineAssociato As SqlCommand
    Public cmdModificaClienteHeaderDocumento As SqlCommand
    Public cmdModificaClientePicking As SqlCommand
    Public cmdSettaColliTotaliDocumento As SqlCommand
    Public cmdGetTipoDocumento As SqlCommand
    Public cmdLeggiDDTAttrezzatureDocumento As SqlCommand
    Public cmdImpostaDDTAttrezzatureDocumento As SqlCommand
    Public cmdLeggiUltimoDDTAttrezzatureperAnno As SqlCommand

    ''' <summary>
    ''' Document rows have their own insert, update, delete and price-only update;
    ''' cmdModificaPrezzoMovimentoDocumento lets a price change run without rewriting the whole row.
    ''' </summary>
    Public cmdLeggiMovimentiDocumento As SqlCommand
    Public cmdInserisciMovimentoDocumento As SqlCommand
    Public cmdCancellaMovimentoDocumento As SqlCommand
    Public cmdModificaMovimentoDocumento As SqlCommand
    Public cmdModificaPrezzoMovimentoDocumento As SqlCommand
    Public cmdLeggiTipoDocumento As SqlCommand
    Public cmdModificaHeaderMovimentoDocumento As SqlCommand
    Public cmdRepartiFiscaliDaScontrino As SqlCommand
    Public cmdSacchettiPerScontrino As SqlCommand

    ''' <summary>
    ''' Article lookups come in several variants, by one type, by two types, by category and
    ''' subcategory, by barcode and by management code, each its own command with its own
    ''' parameters.
    ''' </summary>
    Public cmdLeggiArticoli As SqlCommand
    Public cmdLeggiArticoliSingoloTipo As SqlCommand
    Public cmdLeggiArticoliDoppioTipo As SqlCommand
    Public cmdLeggiArticoliPerCategoriaSottocategoria As SqlCommand
    Public cmdCaricaComboArticoli As SqlCommand
    Public cmdLeggiArticolo As SqlCommand
    Public cmdLeggiArticoloDaCodGestionale As SqlCommand
    Public cmdCancellaArticoli As SqlCommand
    Public cmdInserisciArticoli As SqlCommand
    ''' <summary>
    ''' Updating and creating the base price list are separate commands, so an article insert and
    ''' its base list entry stay consistent only under one transaction.
    ''' </summary>
    Public cmdAggiornaListinoBase As SqlCommand
    Public cmdCreaListinoBase As SqlCommand
    Public cmdModificaArticolo As SqlCommand
    Public cmdTrovaCodiceArticoloDaBarCode As SqlCommand
    Public cmdTrovaCodiceArticoloDaCodiceGestionale As SqlCommand
    Public cmdNumeroOrdiniAssociati As SqlCommand
    Public cmdNumeroDocumentiAssociati As SqlCommand
    Public cmdRecuperaListino As SqlCommand
    Public cmdCaricaListino As SqlCommand

    ''' <summary>
    ''' Barcodes map to articles; cmdEsisteBarCode can be run before an insert to check whether the
    ''' code is already present.
    ''' </summary>
    Public cmdLeggiBarCodes As SqlCommand
    Public cmdLeggiBarCode As SqlCommand
    Public cmdCancellaBarCode As SqlCommand
    Public cmdInserisciBarCode As SqlCommand
    Public cmdModificaBarCode As SqlCommand
    Public cmdLeggiDatiArticolo As SqlCommand
    Public cmdEsisteBarCode As SqlCommand

    ''' <summary>
    ''' Price list names and price list contents are kept in separate command sets; deleting or
    ''' copying a list can touch both.
    ''' </summary>
    Public cmdLeggiNomeListini As SqlCommand
    Public cmdLeggiNomeListino As SqlCommand
    Public cmdAggiungiNomeListino As SqlCommand
    Public cmdCancellaNomeListino As SqlCommand
    Public cmdCancellaArticoloListino As SqlCommand
    Public cmdSistemaListinoBase As SqlCommand
    Public cmdSistemaListinoBaseAzzeramentoSeNoAutomatico As SqlCommand
    Public cmdSistemaAnagraficaCancellazioneListinoAutomatico As SqlCommand
    Public cmdModificaNomeListino As SqlCommand
    Public cmdCopiaListino As SqlCommand

    Public cmdLeggiListini As SqlCommand
    Public cmdLeggiListino As SqlCommand
    Public cmdTrovaPrezzoPersonalizzato As SqlCommand
    Public cmdAggiungiListino As SqlCommand
    Public cmdCancellaListino As SqlCommand
    Public cmdModificaListino As SqlCommand
    Public cmdListinoInVistaCliente As SqlCommand

    Public cmdReportOrdine As SqlCommand
    Public cmdReportDocumento As SqlCommand
    Public cmdReportDocumentoDDTAttrezzature As SqlCommand
    Public cmdReportPropostaOrdine As SqlCommand
    Public cmdReportClienti As SqlCommand
    Public cmdReportArticoli As SqlCommand
    Public cmdReportBarCodes As SqlCommand
    Public cmdReportListino As SqlCommand
    Public cmdReportMagazzinodetails As SqlCommand
    Public cmdReportMagazzino As SqlCommand

    ''' <summary>
    ''' Reading, counting and deleting picking rows per client are three commands, so a count taken
    ''' before a delete can be stale unless both run in the same transaction.
    ''' </summary>
    Public cmdLeggiPicking As SqlCommand
    Public cmdLeggiPickingCliente As SqlCommand
    Public cmdLeggiQuantitaPickingCliente As SqlCommand
    Public cmdCancellaPickingCliente As SqlCommand

    ''' <summary>
    ''' Lots have both a general and an MP-specific add and update, and the last ID is fetched by a
    ''' separate command after an insert.
    ''' </summary>
    Public cmdLeggiLotto As SqlCommand
    Public cmdLeggiLottoFromID As SqlCommand
    Public cmdAggiungiLotto As SqlCommand
    Public cmdAggiungiLottoMP As SqlCommand
    Public cmdLeggiUltimoIDLotto As SqlCommand
    Public cmdModificaLotto As SqlCommand
    Public cmdModificaLottoMP As SqlCommand
    Public cmdRecuperaLottoPiuVecchio As SqlCommand
    Public cmdCambiaCodiceLotto As SqlCommand
    Public cmdCambiaDataScadLotto As SqlCommand
    Public cmdOrigineLotti As SqlCommand

    ''' <summary>
    ''' Each transformation links origin lots to destination lots; removing one uses separate
    ''' commands for the transformation and its movement.
    ''' </summary>
    Public cmdAggiungiTrasformazione As SqlCommand
    Public cmdCercaTrasformazione As SqlCommand
    Public cmdModificaQtaATrasformazione As SqlCommand
    Public cmdAggiornaQtaRealelotto As SqlCommand
    Public cmdLeggiLottiOrigine As SqlCommand
    Public cmdLeggiLottiDestinazione As SqlCommand
    Public cmdEliminaTrasformazione As SqlCommand
    Public cmdEliminaMovimentoTrasformazione As SqlCommand

    Public cmdImpostaStatoLotto As SqlCommand
    Public cmdQtaRimanenteLotto As SqlCommand

    ''' <summary>
    ''' Recipe headers and recipe details are separate, and the state commands are where
    ''' RICETTA_STATO_ATTIVO and RICETTA_STATO_DEPRECATO fit.
    ''' </summary>
    Public cmdLeggiRicette As SqlCommand
    Public cmdLeggiRicetta As SqlCommand
    Public cmdLeggiRicettaDettaglio As SqlCommand
    Public cmdLeggiRicettaDettaglioSingoloIngrediente As SqlCommand
    Public cmdLeggiSingoloDettaglio As SqlCommand
    Public cmdCreaRicetta As SqlCommand
    Public cmdLeggiUtlimoIDRicetta As SqlCommand
    Public cmdModificaRicetta As SqlCommand

    Public cmdLeggiRicettaPerGriglia As SqlCommand
    Public cmdLeggiRicettaDettaglioPerGriglia As SqlCommand
    Public cmdLeggiTipoRicettaPerArticolo As SqlCommand
    Public cmdLeggiRicettePerArticoloTipologia As SqlCommand

    ''' <summary>
    ''' A detail row created here belongs to one recipe header, so the header is created before its
    ''' details.
    ''' </summary>
    Public cmdCreaRicettaDettaglio As SqlCommand

    Public cmdModificaRicettaDettaglio As SqlCommand
    Public cmdEliminaRicettaDettaglio As SqlCommand
    Public cmdEliminaRicettaTuttiiDettagli As SqlCommand
    Public cmdEliminaRicetta As SqlCommand
    Public cmdDuplicaRicettaDettaglio As SqlCommand
    Public cmdImpostaStatoRicetta As SqlCommand

    Public cmdAggiornaLottiSuccessivi As SqlCommand

    Public cmdLeggiDesVar As SqlCommand

    Public cmdCheckDocumentoTrasferito As SqlCommand

    ''' <summary>
    ''' Each transaction is tied to the connection that began it and cannot be used after Commit or
    ''' Rollback, so a new BeginTransaction is needed for each unit of work. Serializable holds
    ''' range locks until it ends, which blocks other writers on the rows read, so its span should
    ''' stay short.
    ''' </summary>
    Public TransactionReadCommitted As SqlTransaction
    ''' <summary>
    ''' SqlConnection does not support parallel transactions, so the two fields can both be open
    ''' only on different connections, and a command given a transaction from another connection
    ''' fails when it executes.
    ''' </summary>
    Public TransactionSerializable As SqlTransaction

#End Region


End Class
