-- BradaRen database, version 3 views. A view exposes its tables' columns as plain column
-- references, so the declared types reach the programs (DataTables are typed even when empty).

-- Stock sold with a folio. 3_version5.sql adds Salestlink.Saleday to it, as the upgrade does.
CREATE VIEW View_salest AS SELECT Salehead.*, Saledetail.Roomcode, Saledetail.Roomtypecode,
  Saledetail.Roomtypedes, Saledetail.Roompricetype, Saledetail.ABF, Saledetail.Roomprice,
  Saledetail.Roombfprice, Saledetail.Price, Saledetail.Night, Saledetail.Roomamount,
  Saledetail.Stamount, Saledetail.Stcostamount, Saledetail.Saleamount, Saledetail.Roomcost,
  Saledetail.Bfcost, Saledetail.Totalpax, Salestlink.Item, Salestlink.Stcode, Salestlink.Stdes,
  Salestlink.Stitem, Salestlink.Stcount, Salestlink.Cutlocation, Salestlink.Stcut,
  Salestlink.Cuttype, Salestlink.Costtype, Salestlink.Stquan, Salestlink.Cutquan,
  Salestlink.Stcost, Salestlink.Stpricetype, Salestlink.Stprice, Salestlink.Sumstcost,
  Salestlink.Sumstprice, Salestlink.Incomecode, Salestlink.Stusercode
  FROM (Salehead INNER JOIN Saledetail ON Salehead.Docno = Saledetail.Docno) INNER JOIN Salestlink
  ON (Saledetail.Roomcode = Salestlink.Roomcode) AND (Saledetail.Docno = Salestlink.Docno);

CREATE VIEW View_recvst AS SELECT Recvsthead.*, Recvstdetail.Stcode, Recvstdetail.Stdes,
  Recvstdetail.Stitem, Recvstdetail.Stcount, Recvstdetail.Stcut, Recvstdetail.Cuttype,
  Recvstdetail.Quan, Recvstdetail.Addquan, Recvstdetail.Cost, Recvstdetail.Sumcost,
  Recvstdetail.Reduceitempercent, Recvstdetail.Reduceitem, Recvstdetail.Amount
  FROM Recvsthead INNER JOIN Recvstdetail ON Recvsthead.Docno = Recvstdetail.Docno;

CREATE VIEW View_sale AS SELECT Salehead.*, Saledetail.Roomcode, Saledetail.Roomtypecode,
  Saledetail.Roomtypedes, Saledetail.Roompricetype, Saledetail.ABF, Saledetail.Roomprice,
  Saledetail.Roombfprice, Saledetail.Price, Saledetail.Night, Saledetail.Roomamount,
  Saledetail.Stamount, Saledetail.Stcostamount, Saledetail.Saleamount, Saledetail.Roomcost,
  Saledetail.Bfcost, Saledetail.Totalpax
  FROM Salehead INNER JOIN Saledetail ON Salehead.Docno = Saledetail.Docno;

CREATE VIEW View_saleguest AS SELECT Salehead.*, Saledetail.Roomcode, Saledetail.Roomtypecode,
  Saledetail.Roomtypedes, Saledetail.Roompricetype, Saledetail.ABF, Saledetail.Roomprice,
  Saledetail.Roombfprice, Saledetail.Price, Saledetail.Night, Saledetail.Roomamount,
  Saledetail.Stamount, Saledetail.Stcostamount, Saledetail.Saleamount, Saledetail.Roomcost,
  Saledetail.Bfcost, Saledetail.Totalpax, Saleguestname.Item, Saleguestname.Guestcode,
  Saleguestname.Guesttitle, Saleguestname.Guestname, Saleguestname.Guestaddr1,
  Saleguestname.Guestaddr2, Saleguestname.Guesttel, Saleguestname.Guestfax,
  Saleguestname.Guestemail, Saleguestname.Guestbirthday, Saleguestname.Nationcode,
  Saleguestname.Occcode, Saleguestname.IDCard, Saleguestname.PassportNo, Saleguestname.VisaNo,
  Saleguestname.Carregno, Saleguestname.Arr, Saleguestname.Dep, Saleguestname.Bytrans,
  Saleguestname.Guestcomment
  FROM (Salehead INNER JOIN Saledetail ON Salehead.Docno = Saledetail.Docno) INNER JOIN Saleguestname
  ON (Saledetail.Roomcode = Saleguestname.Roomcode) AND (Saledetail.Docno = Saleguestname.Docno);

CREATE VIEW View_rsv AS SELECT RSVhead.*, RSVdetail.Roomtypecode, RSVdetail.Roomtypedes,
  RSVdetail.Roomquan, RSVdetail.Roompricetype, RSVdetail.ABF, RSVdetail.Roomprice,
  RSVdetail.Roombfprice, RSVdetail.Price, RSVdetail.Night, RSVdetail.Roomamount,
  RSVdetail.Roomcost, RSVdetail.Bfcost
  FROM RSVhead INNER JOIN RSVdetail ON RSVhead.Docno = RSVdetail.Docno;

CREATE VIEW View_stcode AS SELECT Stcodehead.*, Stcodedetail.Stitem, Stcodedetail.Usecount,
  Stcodedetail.Stcut, Stcodedetail.PriceA, Stcodedetail.PriceB, Stcodedetail.PriceC,
  Stcodedetail.PriceD, Stcodedetail.PriceE
  FROM Stcodehead INNER JOIN Stcodedetail ON Stcodehead.Stcode = Stcodedetail.Stcode;

-- Frm_open updates stock quantities through View_stcode, as Access updates a joined query: the
-- item's own columns are written to Stcodehead.
CREATE TRIGGER View_stcode_update INSTEAD OF UPDATE ON View_stcode
BEGIN
  UPDATE Stcodehead SET Stdes = NEW.Stdes, Stname = NEW.Stname, Stgroupcode = NEW.Stgroupcode,
    Minquan = NEW.Minquan, Maxquan = NEW.Maxquan, Cuttype = NEW.Cuttype, Costtype = NEW.Costtype,
    Stdcost = NEW.Stdcost, Stcount = NEW.Stcount, Expdate = NEW.Expdate,
    Stcomments = NEW.Stcomments, Stpictpath = NEW.Stpictpath, Incomecode = NEW.Incomecode,
    Stquan = NEW.Stquan, Totalstquan = NEW.Totalstquan
  WHERE Stcode = OLD.Stcode;
END;

CREATE VIEW View_stcoderoom AS SELECT Stcodehead.*, Stcoderoom.Roomcode, Stcoderoom.Roomstquan
  FROM Stcodehead INNER JOIN Stcoderoom ON Stcodehead.Stcode = Stcoderoom.Stcode;

CREATE VIEW View_roomtype AS SELECT Roomtypecode.Roomtypecode, Roomtypecode.Roomtypedes,
  Roomrate.Pricetype, Roomrate.Roomprice, Roomrate.Roombfprice, Roomrate.Roomcost, Roomrate.Bfcost
  FROM Roomtypecode LEFT JOIN Roomrate ON Roomtypecode.Roomtypecode = Roomrate.Roomtypecode;

CREATE VIEW View_roomrate AS SELECT Roomcode.*, Roomrate.Pricetype, Roomrate.Roomprice,
  Roomrate.Roombfprice, Roomrate.Roomcost, Roomrate.Bfcost
  FROM Roomcode LEFT JOIN Roomrate ON Roomcode.Roomtypecode = Roomrate.Roomtypecode;

CREATE VIEW View_open AS SELECT Openhead.*, Opendetail.Stcode, Opendetail.Stdes,
  Opendetail.Stitem, Opendetail.Stcount, Opendetail.Stcut, Opendetail.Cuttype,
  Opendetail.Costtype, Opendetail.Quan, Opendetail.Cutquan, Opendetail.Cost, Opendetail.Amount
  FROM Openhead INNER JOIN Opendetail ON Openhead.Docno = Opendetail.Docno;

CREATE VIEW View_openstroom AS SELECT Openstroomhead.*, Openstroomdetail.Roomcode,
  Openstroomdetail.Roomtypecode, Openstroomdetail.Roomtypedes, Openstroomdetail.Stcode,
  Openstroomdetail.Stdes, Openstroomdetail.Stitem, Openstroomdetail.Stcount,
  Openstroomdetail.Stcut, Openstroomdetail.Cuttype, Openstroomdetail.Costtype,
  Openstroomdetail.Quan, Openstroomdetail.Cutquan, Openstroomdetail.Cost,
  Openstroomdetail.Amount, Openstroomdetail.Complementary
  FROM Openstroomhead INNER JOIN Openstroomdetail ON Openstroomhead.Docno = Openstroomdetail.Docno;

CREATE VIEW View_housekeeping AS SELECT Housekeepinghead.*, Housekeepingdetail.Roomcode,
  Housekeepingdetail.Roomtypecode, Housekeepingdetail.Roomtypedes, Housekeepingdetail.Comments
  FROM Housekeepinghead INNER JOIN Housekeepingdetail
  ON Housekeepinghead.Docno = Housekeepingdetail.Docno;

CREATE VIEW View_roomrepair AS SELECT Roomrepairhead.*, Roomrepairdetail.Roomcode,
  Roomrepairdetail.Roomtypecode, Roomrepairdetail.Roomtypedes, Roomrepairdetail.Repairpart,
  Roomrepairdetail.Repairstatus
  FROM Roomrepairhead INNER JOIN Roomrepairdetail ON Roomrepairhead.Docno = Roomrepairdetail.Docno;

-- The receiving user's name; no other Personcode column, as reports join it to Salehead.
CREATE VIEW View_receivemoney AS SELECT Receivemoney.*, Personcode.Personname
  FROM Receivemoney LEFT JOIN Personcode ON Receivemoney.Userpay = Personcode.Personcode;

CREATE VIEW View_apcode AS SELECT Apcode.*, Apphone.Apphonetype, Apphone.Apphoneno,
  Apphone.Apphoneext
  FROM Apcode LEFT JOIN Apphone ON Apcode.Apcode = Apphone.Apcode;

CREATE VIEW View_arcode AS SELECT Arcode.*, Arphone.Arphonetype, Arphone.Arphoneno,
  Arphone.Arphoneext
  FROM Arcode LEFT JOIN Arphone ON Arcode.Arcode = Arphone.Arcode;
