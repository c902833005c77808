-- Zalsarex database: the rows the program's fixed codes need (after 03-procedure.sql).
-- No business data: no customers, articles, lots, documents or prices.

-- The counters row (frmMain.assegnaProgressivo updates the row Codice = 1).
INSERT INTO Progressivo (Codice, CodiceArticolo, CodiceBarCode, CodiceCliente, CodiceMovimentoOrdine,
                         CodiceOrdine, CodiceDocumento, CodiceMovimentoDocumento, CodicePicking,
                         CodiceClientePicking, CodiceMovimento, CodiceOrdineWeb)
VALUES (1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0);

-- The base price list, code 0 (cmdCreaListinoBase, cmdCaricaListino @CodiceListinoBase = 0).
INSERT INTO NomeListino (Codice, NomeListino) VALUES (0, 'Listino base');

-- Lookup lists (DesvarTableAdapter, frmMain.cmdLeggiDesVar). Codice is what the program stores.
INSERT INTO Desvar (Chiave, Codice, Descrizione, Sequenza, UserIns, DataIns, Note) VALUES
-- TPL, lot type (Lotto.TipoLavorazione): 1 raw material, 2-4 semi-finished, 5 finished product.
-- frmAddLottoPF selects the code equal to the number of entries, so 1-5 are all there is.
('TPL', '1', 'Materia prima', 1, 'setup', NOW(), ''),
('TPL', '2', 'Semilavorato - cottura', 2, 'setup', NOW(), ''),
('TPL', '3', 'Semilavorato - surgelazione', 3, 'setup', NOW(), ''),
('TPL', '4', 'Semilavorato - confezionamento', 4, 'setup', NOW(), ''),
('TPL', '5', 'Prodotto finito', 5, 'setup', NOW(), ''),
-- TPR, recipe type (Ricetta.Tipologia), the TPL code of the lots it makes:
-- lot prefixes CO., SU., CF. (frmScegliRicetta.GetPrefissoRicetta, frmScegliTipoRicetta).
('TPR', '2', 'Cottura', 1, 'setup', NOW(), ''),
('TPR', '3', 'Surgelazione', 2, 'setup', NOW(), ''),
('TPR', '4', 'Confezionamento', 3, 'setup', NOW(), ''),
-- 5: the next lot of one made from an ingredient is a finished-product lot (frmMain.creaNuovoLotto).
('TPR', '5', 'Prodotto finito', 4, 'setup', NOW(), ''),
-- CAT, article category (frmMain.TipoArticoli).
('CAT', '1', 'Materie prime', 1, 'setup', NOW(), ''),
('CAT', '2', 'Semilavorati', 2, 'setup', NOW(), ''),
('CAT', '3', 'Prodotti finiti', 3, 'setup', NOW(), ''),
('CAT', '4', 'Imballi', 4, 'setup', NOW(), ''),
-- SCA, subcategory; its code starts with the category code (GetSottoCategoriaArticoloByCategoria).
-- 31: a lot of the article also makes a finished-product load lot (frmAddLotto.InserisciLottoDiPF);
-- 32: resold finished product, lot with supplier data (frmAddLottoPF).
('SCA', '11', 'Materie prime', 1, 'setup', NOW(), ''),
('SCA', '21', 'Semilavorati', 2, 'setup', NOW(), ''),
('SCA', '31', 'Prodotti finiti di produzione', 3, 'setup', NOW(), ''),
('SCA', '32', 'Prodotti finiti rivenduti', 4, 'setup', NOW(), ''),
('SCA', '41', 'Imballi', 5, 'setup', NOW(), ''),
-- CDA, lot-code scheme of the article (frmMain.getCodiceLotto; 3 in frmAddLotto.InserisciLottoDiPF).
('CDA', '1', 'Data (gg.mm.aa)', 1, 'setup', NOW(), ''),
('CDA', '2', 'Lettere anno e mese, giorno', 2, 'setup', NOW(), ''),
('CDA', '3', 'LARH, anno e giorno dell''anno', 3, 'setup', NOW(), ''),
-- TFS, fiscal type of the article (printed on documents).
('TFS', '1', 'Merce', 1, 'setup', NOW(), ''),
('TFS', '2', 'Omaggio', 2, 'setup', NOW(), ''),
-- TCF, packaging type of the article, stored in Articolo.Surgelato: the order volumes split
-- articles by Surgelato 0 and 1 (cmdReportOrdine, RicalcolaVolumeOrdineTableAdapter), and
-- frmAddArticolo starts on 0.
('TCF', '0', 'Non surgelato', 1, 'setup', NOW(), ''),
('TCF', '1', 'Surgelato', 2, 'setup', NOW(), ''),
-- IVA, VAT rate (Articolo.IVA = Codice); Sequenza is the department of the fiscal printer.
('IVA', '4', 'IVA 4%', 1, 'setup', NOW(), ''),
('IVA', '10', 'IVA 10%', 2, 'setup', NOW(), ''),
('IVA', '22', 'IVA 22%', 3, 'setup', NOW(), ''),
-- GTR, transport by (HeaderDocumento.IDTrasporto; the export keeps 1 character).
('GTR', 'M', 'Mittente', 1, 'setup', NOW(), ''),
('GTR', 'D', 'Destinatario', 2, 'setup', NOW(), ''),
('GTR', 'V', 'Vettore', 3, 'setup', NOW(), ''),
-- GVT, carrier (HeaderDocumento.IDVettore; the export keeps 6 characters).
('GVT', '1', 'Mezzo proprio', 1, 'setup', NOW(), ''),
-- GPG, payment (HeaderDocumento.IDPagamento; 6 characters).
('GPG', 'RD', 'Rimessa diretta', 1, 'setup', NOW(), ''),
('GPG', 'BB', 'Bonifico bancario', 2, 'setup', NOW(), ''),
-- GIM, packaging (HeaderDocumento.IDImballo; 6 characters).
('GIM', 'CRT', 'Cartone', 1, 'setup', NOW(), ''),
('GIM', 'PAL', 'Pallet', 2, 'setup', NOW(), '');
