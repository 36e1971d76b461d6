-- Version 5: the step the upgrade tool HotelDataupgradeto5 makes on a version-3 database (the
-- sale day of each stock line, the design right, View_salest with Saleday). A version-3 database
-- is every file here except this one.
ALTER TABLE Salestlink ADD COLUMN Saleday DATETIME;
ALTER TABLE Permission ADD COLUMN Candesign BIT;
DROP VIEW View_salest;
CREATE VIEW View_salest AS SELECT Salehead.*, Saledetail.Roomcode, Saledetail.Roomtypecode,
  Saledetail.Roomtypedes, Saledetail.Roompricetype, Saledetail.ABF, Saledetail.Roomprice,
  Saledetail.Roombfprice, Saledetail.Price, Saledetail.Night, Saledetail.Roomamount,
  Saledetail.Stamount, Saledetail.Stcostamount, Saledetail.Saleamount, Saledetail.Roomcost,
  Saledetail.Bfcost, Saledetail.Totalpax, Salestlink.Item, Salestlink.Stcode, Salestlink.Stdes,
  Salestlink.Stitem, Salestlink.Stcount, Salestlink.Cutlocation, Salestlink.Stcut,
  Salestlink.Cuttype, Salestlink.Costtype, Salestlink.Stquan, Salestlink.Cutquan,
  Salestlink.Stcost, Salestlink.Stpricetype, Salestlink.Stprice, Salestlink.Sumstcost,
  Salestlink.Sumstprice, Salestlink.Incomecode, Salestlink.Stusercode, Salestlink.Saleday
  FROM (Salehead INNER JOIN Saledetail ON Salehead.Docno = Saledetail.Docno) INNER JOIN Salestlink
  ON (Saledetail.Roomcode = Salestlink.Roomcode) AND (Saledetail.Docno = Salestlink.Docno);
