-- Zalsarex database: stored procedures (after 02-viste.sql). Loaded with the mariadb client.
-- Parameters carry the names the callers use. Inside a procedure a parameter hides a column of
-- the same name, so every column below is written with its table alias.

DELIMITER //

-- elementi(IDUtente, Livello, Direzione)
-- Caller: frmSituazioneLotto.CaricaDocumentiLotto, "EXECUTE [dbo].[elementi] @IDUtente, 0, @Direzione",
-- once with Direzione 1 and once with -1, after seeding tmpAlbero with the chosen lot at Livello 0.
-- Walks Lotto_Lotto from the rows of the user at level Livello, one level at a time, and adds to
-- tmpAlbero each lot reached: Direzione 1 the lots made from it (Livello 1, 2, ...), -1 the lots it
-- was made from (Livello -1, -2, ...). A lot already in the tree on that side (or the seed) is not
-- added again, so a loop ends; a lot reached from several lots of one level gets one row, whose
-- QtaUtil is the sum of the quantities on those links (the documents grid sums document lines per
-- tmpAlbero row, so a lot must not be there twice).
CREATE PROCEDURE elementi(IN IDUtente INT, IN Livello INT, IN Direzione INT)
BEGIN
    DECLARE lv INT DEFAULT Livello;
    DECLARE dir INT DEFAULT CASE WHEN Direzione < 0 THEN -1 ELSE 1 END;
    DECLARE aggiunti INT DEFAULT 1;

    WHILE aggiunti > 0 DO
        INSERT INTO tmpAlbero (IDUtente, IDLotto, Livello, QtaUtil)
        SELECT IDUtente, r.IDLotto, lv + dir, SUM(r.Qta)
        FROM (SELECT CASE WHEN dir = 1 THEN ll.IDLottoOut ELSE ll.IDLottoIN END AS IDLotto,
                     ll.Qta
              FROM Lotto_Lotto ll
              WHERE EXISTS (SELECT 1
                            FROM tmpAlbero t
                            WHERE t.IDUtente = IDUtente
                              AND t.Livello = lv
                              AND t.IDLotto = CASE WHEN dir = 1 THEN ll.IDLottoIN ELSE ll.IDLottoOut END)) r
        WHERE NOT EXISTS (SELECT 1
                          FROM tmpAlbero x
                          WHERE x.IDUtente = IDUtente
                            AND x.IDLotto = r.IDLotto
                            AND (x.Livello = 0 OR SIGN(x.Livello) = dir))
        GROUP BY r.IDLotto;
        SET aggiunti = ROW_COUNT();
        SET lv = lv + dir;
    END WHILE;
END //

-- ImpostaStatoLotto(IDLotto)
-- Caller: frmMain.cmdImpostaStatoLotto, "EXECUTE ImpostaStatoLotto @IDLotto", after a lot is saved
-- and after each link to an origin lot is added, changed or removed (frmAddLotto, frmModificaLotto).
-- Sets Lotto.Stato: 1 (StatoLotto.COMPLETATO) when the lot has at least one origin lot and, for
-- every ingredient of its recipe, the linked lots of that article give at least the quantity the
-- recipe asks for; otherwise 0 (StatoLotto.INPREPARAZIONE). The recipe asks for the ingredient
-- quantity of one run times the runs of the lot, i.e. lot ResaAttesa / recipe ResaAttesa
-- (frmAddLotto: lot ResaAttesa = recipe ResaAttesa x runs), or GiriStandard without a yield.
CREATE PROCEDURE ImpostaStatoLotto(IN IDLotto INT)
BEGIN
    DECLARE legami INT DEFAULT 0;
    DECLARE mancanti INT DEFAULT 0;

    SELECT COUNT(*) INTO legami
    FROM Lotto_Lotto ll
    WHERE ll.IDLottoOut = IDLotto;

    SELECT COUNT(*) INTO mancanti
    FROM Lotto l
    INNER JOIN Ricetta r ON r.ID = l.IDRicetta
    INNER JOIN (SELECT d.IDRicetta, d.IDArticolo, SUM(d.Quantita) AS Quantita
                FROM RicettaDettaglio d
                GROUP BY d.IDRicetta, d.IDArticolo) rd ON rd.IDRicetta = r.ID
    WHERE l.ID = IDLotto
      AND (SELECT COALESCE(SUM(ll.Qta), 0)
           FROM Lotto_Lotto ll
           INNER JOIN Lotto li ON li.ID = ll.IDLottoIN
           WHERE ll.IDLottoOut = l.ID
             AND li.CodArt = rd.IDArticolo)
          < rd.Quantita * COALESCE(l.ResaAttesa / NULLIF(r.ResaAttesa, 0), r.GiriStandard, 1) - 0.001;

    UPDATE Lotto l
    SET l.Stato = CASE WHEN legami > 0 AND mancanti = 0 THEN 1 ELSE 0 END
    WHERE l.ID = IDLotto;
END //

-- ImpostaNuoveQtaLottiCaricoProdottoFinito(IdLottoPadre, Quantita)
-- Caller: frmMain.cmdAggiornaLottiSuccessivi,
-- "EXEC [ImpostaNuoveQtaLottiCaricoProdottoFinito] @IdLottoPadre = @IdPadre, @Quantita = @Qta",
-- after the quantity of lot @IdPadre was changed (frmAddLotto/frmModificaLotto ModificaLotto).
-- A finished-product load lot (TipoLavorazione 5) made from a lot takes the whole quantity of it:
-- frmAddLotto.InserisciLottoDiPF -> frmAddLottoPF.CreaTrasformazioneEMovimento create it with
-- Qta = ResaAttesa = parent quantity, a Lotto_Lotto link from the parent with that quantity and a
-- load movement (Stato C, NoteLotto CPF, IDLotto = IDTrasformazione = the new lot). This carries
-- the parent's new quantity to each such lot, its link and its load movement.
CREATE PROCEDURE ImpostaNuoveQtaLottiCaricoProdottoFinito(IN IdLottoPadre INT, IN Quantita DECIMAL(18,4))
BEGIN
    UPDATE Movimenti m
    INNER JOIN Lotto_Lotto ll ON ll.IDLottoOut = m.IDTrasformazione
    INNER JOIN Lotto f ON f.ID = ll.IDLottoOut
    SET m.Quantita = Quantita
    WHERE ll.IDLottoIN = IdLottoPadre
      AND f.TipoLavorazione = '5'
      AND m.IDLotto = f.ID;

    UPDATE Lotto f
    INNER JOIN Lotto_Lotto ll ON ll.IDLottoOut = f.ID
    SET f.Qta = Quantita,
        f.ResaAttesa = Quantita
    WHERE ll.IDLottoIN = IdLottoPadre
      AND f.TipoLavorazione = '5';

    UPDATE Lotto_Lotto ll
    INNER JOIN Lotto f ON f.ID = ll.IDLottoOut
    SET ll.Qta = Quantita
    WHERE ll.IDLottoIN = IdLottoPadre
      AND f.TipoLavorazione = '5';
END //

DELIMITER ;
