-- Zalsarex database: views (after 01-tabelle.sql).

-- Remaining quantity of each lot: its quantity less what its transformations took from it
-- (Lotto_Lotto rows with the lot as IDLottoIN). Sales and manual movements are not subtracted:
-- the user marks a sold-out lot FlagEsaurito, and frmSituazioneLotto shows the remaining
-- quantity of an exhausted finished-product lot as sold.
CREATE VIEW vwGiacenzaLotti AS
SELECT l.ID AS IDLotto,
       CAST(l.Qta - COALESCE(u.QtaUsata, 0) AS DECIMAL(18,4)) AS QtaRimanente
FROM Lotto l
LEFT JOIN (SELECT IDLottoIN, SUM(Qta) AS QtaUsata
           FROM Lotto_Lotto
           GROUP BY IDLottoIN) u ON u.IDLottoIN = l.ID;

-- Every stock movement of an article: manual movements (Movimenti, Stato C or S) and document
-- lines (Stato S for BL and SC documents, C for the others, e.g. RS returns). Quantita is the
-- quantity as recorded; Stato says whether it loads or unloads.
CREATE VIEW Movimenti_View AS
SELECT m.CodiceArticolo,
       m.Quantita,
       CASE WHEN m.Stato IN ('SC', 'S', 'BL') THEN 'S' ELSE 'C' END AS Stato,
       CAST(NULL AS CHAR(2)) AS TipoDocumento,
       CAST(NULL AS SIGNED) AS NumeroDocumento,
       m.Data
FROM Movimenti m
UNION ALL
SELECT md.CodiceArticolo,
       md.Quantita,
       CASE WHEN h.TipoDocumento IN ('SC', 'S', 'BL') THEN 'S' ELSE 'C' END,
       h.TipoDocumento,
       h.Codice,
       h.Data
FROM MovimentoDocumento md
INNER JOIN HeaderDocumento h ON h.Codice = md.CodiceHeaderDocumento;

-- Stock of each article: loads less unloads of Movimenti_View (the same sign rule as the
-- program's stock ledger, frmMain.cmdLeggiMovimentiMagazzino).
CREATE VIEW vwGiacenza AS
SELECT a.Codice,
       a.CodiceGestionale,
       a.Descrizione,
       a.UnitaMisura,
       COALESCE(g.Giacenza, 0) AS Giacenza,
       a.QtaMinima,
       a.Codifica,
       a.Categoria,
       a.SottoCategoria
FROM Articolo a
LEFT JOIN (SELECT CodiceArticolo,
                  SUM(CASE WHEN Stato = 'S' THEN -Quantita ELSE Quantita END) AS Giacenza
           FROM Movimenti_View
           GROUP BY CodiceArticolo) g ON g.CodiceArticolo = a.Codice;

-- Each Lotto_Lotto link with its incoming lot (In: the lot used) and outgoing lot (Out: the lot
-- made from it), and the article of each.
CREATE VIEW vwTrasfLottoArt AS
SELECT ll.ID,
       li.ID AS IDLottoIN,
       lo.ID AS IDLottoOut,
       ll.Qta,
       ll.Data,
       li.Lotto AS LottoIn,
       li.CodArt AS CodArtIn,
       ai.CodiceGestionale AS CodGestIn,
       ai.Descrizione AS DescArtIn,
       ai.Note AS NoteArtIn,
       COALESCE(ai.Prezzo, 0) AS PrezzoArtIn,
       ai.UnitaMisura AS UMArtIn,
       lo.Lotto AS LottoOut,
       lo.CodArt AS CodArtOut,
       ao.CodiceGestionale AS CodGestOut,
       ao.Descrizione AS DesArtOut,
       ao.Note AS NoteArtOut,
       COALESCE(ao.Prezzo, 0) AS PrezzoArtOut,
       ao.UnitaMisura AS UMArtOut
FROM Lotto_Lotto ll
INNER JOIN Lotto li ON li.ID = ll.IDLottoIN
INNER JOIN Lotto lo ON lo.ID = ll.IDLottoOut
LEFT JOIN Articolo ai ON ai.Codice = li.CodArt
LEFT JOIN Articolo ao ON ao.Codice = lo.CodArt;

-- Lotto_Lotto under the name Lotto_LottoTableAdapter reads and writes (FillDatiOrigine,
-- Insert/Update/Delete). A single-table view, so it takes INSERT, UPDATE and DELETE.
CREATE VIEW Trasformazioni AS
SELECT ID, IDLottoIN, IDLottoOut, Qta, Data, UserIns, DataIns, UserMod, DataMod
FROM Lotto_Lotto;
