-- BradaRen database, version 3 tables (2_views.sql holds the version-3 views, 3_version5.sql the
-- version-5 step that the upgrade tool HotelDataupgradeto5 makes, 4_rows.sql the rows needed to
-- start). The build runs `cat Database/*.sql | sqlite3 bin/BradaRen.mdb`.
-- Types as the programs read them through stubs/OleDb: TEXT COLLATE NOCASE (Access and SQL Server
-- compare text without case), DATETIME (stored as text 'yyyy-MM-dd HH:mm:ss'), NUMERIC (money and
-- quantities, read as Decimal), INT (whole numbers), BIT (Yes/No, read as Boolean).

-- System tables ---------------------------------------------------------------------------------
CREATE TABLE Company (
  Companyname TEXT COLLATE NOCASE, CompanySname TEXT COLLATE NOCASE,
  Companyaddr1 TEXT COLLATE NOCASE, Companyaddr2 TEXT COLLATE NOCASE,
  Companytel TEXT COLLATE NOCASE, Companyfax TEXT COLLATE NOCASE, Companymail TEXT COLLATE NOCASE,
  Companyweb TEXT COLLATE NOCASE, Companytax TEXT COLLATE NOCASE, Companyreg TEXT COLLATE NOCASE,
  Settax TEXT COLLATE NOCASE, Taxrate NUMERIC, Runningdoc TEXT COLLATE NOCASE, Runningdigit INT,
  Datebegin DATETIME, Transdays DATETIME, ClearText TEXT COLLATE NOCASE,
  Printbilltype TEXT COLLATE NOCASE, Billtaxfile TEXT COLLATE NOCASE,
  Billtaxpreview TEXT COLLATE NOCASE, Billtmpfile TEXT COLLATE NOCASE,
  Billtmppreview TEXT COLLATE NOCASE, Depositfile TEXT COLLATE NOCASE,
  Depositpreview TEXT COLLATE NOCASE, FolioPrinttype TEXT COLLATE NOCASE,
  Foliofile TEXT COLLATE NOCASE, Foliopreview TEXT COLLATE NOCASE,
  Timechkin TEXT COLLATE NOCASE, Timechkout TEXT COLLATE NOCASE, Formcolor TEXT COLLATE NOCASE,
  Seekauto TEXT COLLATE NOCASE, Logclear INT);

CREATE TABLE Docno (
  Ardocref TEXT COLLATE NOCASE, Ardocrun INT, Apdocref TEXT COLLATE NOCASE, Apdocrun INT,
  Stcoderef TEXT COLLATE NOCASE, Stcoderun INT, Recvstdocref TEXT COLLATE NOCASE, Recvstdocrun INT,
  Opendocref TEXT COLLATE NOCASE, Opendocrun INT,
  Reservationdocref TEXT COLLATE NOCASE, Reservationdocrun INT,
  Foliodocref TEXT COLLATE NOCASE, Foliodocrun INT, Tempdocref TEXT COLLATE NOCASE, Tempdocrun INT,
  Taxdocref TEXT COLLATE NOCASE, Taxdocrun INT, Repairdocref TEXT COLLATE NOCASE, Repairdocrun INT,
  Housekeepingdocref TEXT COLLATE NOCASE, Housekeepingdocrun INT,
  Openstroomdocref TEXT COLLATE NOCASE, Openstroomdocrun INT);

CREATE TABLE Personcode (
  Personcode TEXT COLLATE NOCASE PRIMARY KEY, Persontitle TEXT COLLATE NOCASE,
  Personname TEXT COLLATE NOCASE, Passwords TEXT COLLATE NOCASE, Prguser TEXT COLLATE NOCASE);

CREATE TABLE Permission (
  Personcode TEXT COLLATE NOCASE, Formname TEXT COLLATE NOCASE,
  Canopen BIT, Canadd BIT, Canedit BIT, Candelete BIT, Canprint BIT,
  PRIMARY KEY (Personcode, Formname));

CREATE TABLE Programlog (
  Systemevent TEXT COLLATE NOCASE, Refdoc TEXT COLLATE NOCASE, Days DATETIME,
  Times TEXT COLLATE NOCASE, Eventdata TEXT COLLATE NOCASE, Usercode TEXT COLLATE NOCASE);

-- Code tables -----------------------------------------------------------------------------------
CREATE TABLE Buildcode (Buildcode TEXT COLLATE NOCASE PRIMARY KEY, Builddes TEXT COLLATE NOCASE);
CREATE TABLE Floorcode (Floorcode TEXT COLLATE NOCASE PRIMARY KEY, Floordes TEXT COLLATE NOCASE);
CREATE TABLE Incomecode (Incomecode TEXT COLLATE NOCASE PRIMARY KEY, Incomedes TEXT COLLATE NOCASE);
CREATE TABLE Nationcode (Nationcode TEXT COLLATE NOCASE PRIMARY KEY, Nationdes TEXT COLLATE NOCASE);
CREATE TABLE Occcode (Occcode TEXT COLLATE NOCASE PRIMARY KEY, Occdes TEXT COLLATE NOCASE);
CREATE TABLE Opencode (Opencode TEXT COLLATE NOCASE PRIMARY KEY, Opendes TEXT COLLATE NOCASE);
CREATE TABLE Stgroupcode (Stgroupcode TEXT COLLATE NOCASE PRIMARY KEY, Stgroupdes TEXT COLLATE NOCASE);
CREATE TABLE Argroupcode (Argroupcode TEXT COLLATE NOCASE PRIMARY KEY, Argroupdes TEXT COLLATE NOCASE);
CREATE TABLE Apgroupcode (Apgroupcode TEXT COLLATE NOCASE PRIMARY KEY, Apgroupdes TEXT COLLATE NOCASE);
CREATE TABLE Roomtypecode (Roomtypecode TEXT COLLATE NOCASE PRIMARY KEY, Roomtypedes TEXT COLLATE NOCASE);
-- Times 'HH:MM' stay text: Roundchkend may pass 24:00 and is searched with `? Between`.
CREATE TABLE Roundcode (
  Roundcode TEXT COLLATE NOCASE PRIMARY KEY, Roundbegin TEXT COLLATE NOCASE,
  Roundend TEXT COLLATE NOCASE, Roundchkend TEXT COLLATE NOCASE);

-- Rooms and rates -------------------------------------------------------------------------------
CREATE TABLE Roomrate (
  Roomtypecode TEXT COLLATE NOCASE, Pricetype TEXT COLLATE NOCASE,
  Roomprice NUMERIC, Roombfprice NUMERIC, Roomcost NUMERIC, Bfcost NUMERIC);

CREATE TABLE Roomcode (
  Roomcode TEXT COLLATE NOCASE PRIMARY KEY, Roomname TEXT COLLATE NOCASE,
  Roomtypecode TEXT COLLATE NOCASE, Roomtypedes TEXT COLLATE NOCASE,
  Floorcode TEXT COLLATE NOCASE, Floordes TEXT COLLATE NOCASE,
  Buildcode TEXT COLLATE NOCASE, Builddes TEXT COLLATE NOCASE,
  Comments TEXT COLLATE NOCASE, Roommap TEXT COLLATE NOCASE, Roomstatus TEXT COLLATE NOCASE);

-- Customers (AR) and suppliers (AP); birthdays are text (searched with Like) ----------------------
CREATE TABLE Arcode (
  Arcode TEXT COLLATE NOCASE PRIMARY KEY, Artitle TEXT COLLATE NOCASE, Arname TEXT COLLATE NOCASE,
  Arcallname TEXT COLLATE NOCASE, Artype TEXT COLLATE NOCASE, Argroupcode TEXT COLLATE NOCASE,
  Araddr1 TEXT COLLATE NOCASE, Araddr2 TEXT COLLATE NOCASE,
  Ardocaddr1 TEXT COLLATE NOCASE, Ardocaddr2 TEXT COLLATE NOCASE,
  Aremail TEXT COLLATE NOCASE, Arwebsite TEXT COLLATE NOCASE, Arbirthday TEXT COLLATE NOCASE,
  Arsex TEXT COLLATE NOCASE, Arlevel TEXT COLLATE NOCASE, Arpricetype TEXT COLLATE NOCASE,
  Arcreditmoney NUMERIC, Arcreditday INT, Arcomments TEXT COLLATE NOCASE,
  Arpictpath TEXT COLLATE NOCASE, Armappath TEXT COLLATE NOCASE,
  Nationcode TEXT COLLATE NOCASE, Occcode TEXT COLLATE NOCASE, IDCard TEXT COLLATE NOCASE,
  PassportNo TEXT COLLATE NOCASE, VisaNo TEXT COLLATE NOCASE);

CREATE TABLE Arphone (
  Arcode TEXT COLLATE NOCASE, Arphonetype TEXT COLLATE NOCASE,
  Arphoneno TEXT COLLATE NOCASE, Arphoneext TEXT COLLATE NOCASE);

CREATE TABLE Arcontact (
  Arcode TEXT COLLATE NOCASE, Arcontacttitle TEXT COLLATE NOCASE,
  Arcontactname TEXT COLLATE NOCASE, Arcontactposition TEXT COLLATE NOCASE,
  Arcontactbirthday TEXT COLLATE NOCASE, Arcontacttel TEXT COLLATE NOCASE,
  Arcontactemail TEXT COLLATE NOCASE);

CREATE TABLE Apcode (
  Apcode TEXT COLLATE NOCASE PRIMARY KEY, Aptitle TEXT COLLATE NOCASE, Apname TEXT COLLATE NOCASE,
  Apcallname TEXT COLLATE NOCASE, Aptype TEXT COLLATE NOCASE, Apgroupcode TEXT COLLATE NOCASE,
  Apaddr1 TEXT COLLATE NOCASE, Apaddr2 TEXT COLLATE NOCASE,
  Apdocaddr1 TEXT COLLATE NOCASE, Apdocaddr2 TEXT COLLATE NOCASE,
  Apemail TEXT COLLATE NOCASE, Apwebsite TEXT COLLATE NOCASE, Apbirthday TEXT COLLATE NOCASE,
  Apsex TEXT COLLATE NOCASE, Aplevel TEXT COLLATE NOCASE,
  Apcreditmoney NUMERIC, Apcreditday INT, Apcomments TEXT COLLATE NOCASE,
  Appictpath TEXT COLLATE NOCASE, Apmappath TEXT COLLATE NOCASE);

CREATE TABLE Apphone (
  Apcode TEXT COLLATE NOCASE, Apphonetype TEXT COLLATE NOCASE,
  Apphoneno TEXT COLLATE NOCASE, Apphoneext TEXT COLLATE NOCASE);

CREATE TABLE Apcontact (
  Apcode TEXT COLLATE NOCASE, Apcontacttitle TEXT COLLATE NOCASE,
  Apcontactname TEXT COLLATE NOCASE, Apcontactposition TEXT COLLATE NOCASE,
  Apcontactbirthday TEXT COLLATE NOCASE, Apcontacttel TEXT COLLATE NOCASE,
  Apcontactemail TEXT COLLATE NOCASE);

-- Stock items (Stcount and Usecount hold unit names; Expdate is a number of days) ---------------
CREATE TABLE Stcodehead (
  Stcode TEXT COLLATE NOCASE PRIMARY KEY, Stdes TEXT COLLATE NOCASE, Stname TEXT COLLATE NOCASE,
  Stgroupcode TEXT COLLATE NOCASE, Minquan NUMERIC, Maxquan NUMERIC,
  Cuttype TEXT COLLATE NOCASE, Costtype TEXT COLLATE NOCASE, Stdcost NUMERIC,
  Stcount TEXT COLLATE NOCASE, Expdate NUMERIC, Stcomments TEXT COLLATE NOCASE,
  Stpictpath TEXT COLLATE NOCASE, Incomecode TEXT COLLATE NOCASE,
  Stquan NUMERIC, Totalstquan NUMERIC);

CREATE TABLE Stcodedetail (
  Stcode TEXT COLLATE NOCASE, Stitem INT, Usecount TEXT COLLATE NOCASE, Stcut NUMERIC,
  PriceA NUMERIC, PriceB NUMERIC, PriceC NUMERIC, PriceD NUMERIC, PriceE NUMERIC);

CREATE TABLE Stcoderoom (
  Stcode TEXT COLLATE NOCASE, Roomcode TEXT COLLATE NOCASE, Roomstquan NUMERIC);

-- Stock documents -------------------------------------------------------------------------------
CREATE TABLE Recvsthead (
  Docno TEXT COLLATE NOCASE PRIMARY KEY, Refdoc TEXT COLLATE NOCASE, Days DATETIME,
  Times TEXT COLLATE NOCASE, Apcode TEXT COLLATE NOCASE, Apname TEXT COLLATE NOCASE,
  Apaddr1 TEXT COLLATE NOCASE, Apaddr2 TEXT COLLATE NOCASE, Aptel TEXT COLLATE NOCASE,
  Apfax TEXT COLLATE NOCASE, Recvtype TEXT COLLATE NOCASE, Taxtype TEXT COLLATE NOCASE,
  Taxrate NUMERIC, Totalcost NUMERIC, Totalreduceitem NUMERIC, Totalamount NUMERIC,
  Reducepercent NUMERIC, Totalreduce NUMERIC, Totalall NUMERIC, Totaltrade NUMERIC,
  Totaltax NUMERIC, Comments TEXT COLLATE NOCASE, Usercode TEXT COLLATE NOCASE);

CREATE TABLE Recvstdetail (
  Docno TEXT COLLATE NOCASE, Stcode TEXT COLLATE NOCASE, Stdes TEXT COLLATE NOCASE, Stitem INT,
  Stcount TEXT COLLATE NOCASE, Stcut NUMERIC, Cuttype TEXT COLLATE NOCASE,
  Quan NUMERIC, Addquan NUMERIC, Cost NUMERIC, Sumcost NUMERIC,
  Reduceitempercent NUMERIC, Reduceitem NUMERIC, Amount NUMERIC);

CREATE TABLE Openhead (
  Docno TEXT COLLATE NOCASE PRIMARY KEY, Days DATETIME, Times TEXT COLLATE NOCASE,
  Personcode TEXT COLLATE NOCASE, Personname TEXT COLLATE NOCASE, Opencode TEXT COLLATE NOCASE,
  Jobno TEXT COLLATE NOCASE, Totalall NUMERIC, Comments TEXT COLLATE NOCASE,
  Usercode TEXT COLLATE NOCASE);

CREATE TABLE Opendetail (
  Docno TEXT COLLATE NOCASE, Stcode TEXT COLLATE NOCASE, Stdes TEXT COLLATE NOCASE, Stitem INT,
  Stcount TEXT COLLATE NOCASE, Stcut NUMERIC, Cuttype TEXT COLLATE NOCASE,
  Costtype TEXT COLLATE NOCASE, Quan NUMERIC, Cutquan NUMERIC, Cost NUMERIC, Amount NUMERIC);

CREATE TABLE Openstroomhead (
  Docno TEXT COLLATE NOCASE PRIMARY KEY, Days DATETIME, Times TEXT COLLATE NOCASE,
  Personcode TEXT COLLATE NOCASE, Personname TEXT COLLATE NOCASE, Totalall NUMERIC,
  Comments TEXT COLLATE NOCASE, Usercode TEXT COLLATE NOCASE);

CREATE TABLE Openstroomdetail (
  Docno TEXT COLLATE NOCASE, Roomcode TEXT COLLATE NOCASE, Roomtypecode TEXT COLLATE NOCASE,
  Roomtypedes TEXT COLLATE NOCASE, Stcode TEXT COLLATE NOCASE, Stdes TEXT COLLATE NOCASE,
  Stitem INT, Stcount TEXT COLLATE NOCASE, Stcut NUMERIC, Cuttype TEXT COLLATE NOCASE,
  Costtype TEXT COLLATE NOCASE, Quan NUMERIC, Cutquan NUMERIC, Cost NUMERIC, Amount NUMERIC,
  Complementary TEXT COLLATE NOCASE);

-- Housekeeping, repair, guest messages, log book ------------------------------------------------
CREATE TABLE Housekeepinghead (
  Docno TEXT COLLATE NOCASE PRIMARY KEY, Days DATETIME, Times TEXT COLLATE NOCASE,
  Personcode TEXT COLLATE NOCASE, Persontitle TEXT COLLATE NOCASE, Personname TEXT COLLATE NOCASE,
  Usercode TEXT COLLATE NOCASE, Username TEXT COLLATE NOCASE, Status TEXT COLLATE NOCASE);

CREATE TABLE Housekeepingdetail (
  Docno TEXT COLLATE NOCASE, Roomcode TEXT COLLATE NOCASE, Roomtypecode TEXT COLLATE NOCASE,
  Roomtypedes TEXT COLLATE NOCASE, Comments TEXT COLLATE NOCASE);

CREATE TABLE Roomrepairhead (
  Docno TEXT COLLATE NOCASE PRIMARY KEY, Days DATETIME, Times TEXT COLLATE NOCASE,
  Personcode TEXT COLLATE NOCASE, Persontitle TEXT COLLATE NOCASE, Personname TEXT COLLATE NOCASE,
  Usercode TEXT COLLATE NOCASE, Username TEXT COLLATE NOCASE);

CREATE TABLE Roomrepairdetail (
  Docno TEXT COLLATE NOCASE, Roomcode TEXT COLLATE NOCASE, Roomtypecode TEXT COLLATE NOCASE,
  Roomtypedes TEXT COLLATE NOCASE, Repairpart TEXT COLLATE NOCASE,
  Repairstatus TEXT COLLATE NOCASE);

-- Item is an AutoNumber (Access) / IDENTITY (SQL Server).
CREATE TABLE Guestmsg (
  Item INTEGER PRIMARY KEY AUTOINCREMENT, Msgday DATETIME, Msgtime TEXT COLLATE NOCASE,
  Usercode TEXT COLLATE NOCASE, Username TEXT COLLATE NOCASE, Refdoc TEXT COLLATE NOCASE,
  Roomcode TEXT COLLATE NOCASE, Guestcode TEXT COLLATE NOCASE, Guesttitle TEXT COLLATE NOCASE,
  Guestname TEXT COLLATE NOCASE, Msg1 TEXT COLLATE NOCASE, Msg2 TEXT COLLATE NOCASE,
  Msg3 TEXT COLLATE NOCASE, Msg4 TEXT COLLATE NOCASE, Msg5 TEXT COLLATE NOCASE,
  Msgstatus TEXT COLLATE NOCASE);

CREATE TABLE Logbook (
  Item INTEGER PRIMARY KEY AUTOINCREMENT, Logday DATETIME, Logtime TEXT COLLATE NOCASE,
  Usercode TEXT COLLATE NOCASE, Username TEXT COLLATE NOCASE, Personcode TEXT COLLATE NOCASE,
  Personname TEXT COLLATE NOCASE, Logmsg1 TEXT COLLATE NOCASE, Logmsg2 TEXT COLLATE NOCASE,
  Logmsg3 TEXT COLLATE NOCASE, Logmsg4 TEXT COLLATE NOCASE, Logmsg5 TEXT COLLATE NOCASE,
  Logstatus TEXT COLLATE NOCASE);

-- Reservations ----------------------------------------------------------------------------------
CREATE TABLE RSVhead (
  Docno TEXT COLLATE NOCASE PRIMARY KEY, Days DATETIME, Times TEXT COLLATE NOCASE,
  Usercode TEXT COLLATE NOCASE, Userrsv TEXT COLLATE NOCASE, Rsvtype TEXT COLLATE NOCASE,
  Beginday DATETIME, Begintime TEXT COLLATE NOCASE, Endday DATETIME, Endtime TEXT COLLATE NOCASE,
  Totalnight INT, Rsvcode TEXT COLLATE NOCASE, Rsvtitle TEXT COLLATE NOCASE,
  Rsvname TEXT COLLATE NOCASE, Rsvaddr1 TEXT COLLATE NOCASE, Rsvaddr2 TEXT COLLATE NOCASE,
  Rsvtel TEXT COLLATE NOCASE, Rsvfax TEXT COLLATE NOCASE, Rsvemail TEXT COLLATE NOCASE,
  Rsvpricetype TEXT COLLATE NOCASE, Comments TEXT COLLATE NOCASE,
  Totalroomprice NUMERIC, Totalbfprice NUMERIC, Totalroomamount NUMERIC,
  Totalreducepercent NUMERIC, Totalreduce NUMERIC, Totalmoney NUMERIC, Totalrsv NUMERIC,
  Totalremain NUMERIC, Totalroomcost NUMERIC, Totalbfcost NUMERIC,
  Rsvstatus TEXT COLLATE NOCASE);

CREATE TABLE RSVdetail (
  Docno TEXT COLLATE NOCASE, Roomtypecode TEXT COLLATE NOCASE, Roomtypedes TEXT COLLATE NOCASE,
  Roomquan INT, Roompricetype TEXT COLLATE NOCASE, ABF TEXT COLLATE NOCASE,
  Roomprice NUMERIC, Roombfprice NUMERIC, Price NUMERIC, Night INT, Roomamount NUMERIC,
  Roomcost NUMERIC, Bfcost NUMERIC);

-- Sales (folios) and money ----------------------------------------------------------------------
CREATE TABLE Salehead (
  Docno TEXT COLLATE NOCASE PRIMARY KEY, Days DATETIME, Times TEXT COLLATE NOCASE,
  Usercode TEXT COLLATE NOCASE, Salecode TEXT COLLATE NOCASE, Rsvdocno TEXT COLLATE NOCASE,
  Chktype TEXT COLLATE NOCASE, Beginday DATETIME, Begintime TEXT COLLATE NOCASE,
  Endday DATETIME, Endtime TEXT COLLATE NOCASE, Totalnight INT, Saletype TEXT COLLATE NOCASE,
  Dateline DATETIME, Taxtype TEXT COLLATE NOCASE, Taxrate NUMERIC, Taxdoc TEXT COLLATE NOCASE,
  Arcode TEXT COLLATE NOCASE, Artitle TEXT COLLATE NOCASE, Arname TEXT COLLATE NOCASE,
  Araddr1 TEXT COLLATE NOCASE, Araddr2 TEXT COLLATE NOCASE, Artel TEXT COLLATE NOCASE,
  Arfax TEXT COLLATE NOCASE, Aremail TEXT COLLATE NOCASE, Arpricetype TEXT COLLATE NOCASE,
  Comments TEXT COLLATE NOCASE, Totalroomprice NUMERIC, Totalbfprice NUMERIC,
  Totalroomamount NUMERIC, Totalstamount NUMERIC, Totalsaleamount NUMERIC,
  Servicechartpercent NUMERIC, Servicechartmoney NUMERIC, Totalamount NUMERIC,
  Totalreducepercent NUMERIC, Totalreduce NUMERIC, Totalall NUMERIC, Totaltrade NUMERIC,
  Totaltax NUMERIC, Totalrsv NUMERIC, Totaldiposit NUMERIC, Totalpay NUMERIC,
  Totalremain NUMERIC, Totalroomcost NUMERIC, Totalbfcost NUMERIC, Totalstcost NUMERIC,
  Totalcost NUMERIC, Salestatus TEXT COLLATE NOCASE, Arstatus TEXT COLLATE NOCASE);

CREATE TABLE Saledetail (
  Docno TEXT COLLATE NOCASE, Roomcode TEXT COLLATE NOCASE, Roomtypecode TEXT COLLATE NOCASE,
  Roomtypedes TEXT COLLATE NOCASE, Roompricetype TEXT COLLATE NOCASE, ABF TEXT COLLATE NOCASE,
  Roomprice NUMERIC, Roombfprice NUMERIC, Price NUMERIC, Night INT, Roomamount NUMERIC,
  Stamount NUMERIC, Stcostamount NUMERIC, Saleamount NUMERIC, Roomcost NUMERIC, Bfcost NUMERIC,
  Totalpax INT);

CREATE TABLE Saleguestname (
  Docno TEXT COLLATE NOCASE, Roomcode TEXT COLLATE NOCASE, Item INT,
  Guestcode TEXT COLLATE NOCASE, Guesttitle TEXT COLLATE NOCASE, Guestname TEXT COLLATE NOCASE,
  Guestaddr1 TEXT COLLATE NOCASE, Guestaddr2 TEXT COLLATE NOCASE, Guesttel TEXT COLLATE NOCASE,
  Guestfax TEXT COLLATE NOCASE, Guestemail TEXT COLLATE NOCASE,
  Guestbirthday TEXT COLLATE NOCASE, Nationcode TEXT COLLATE NOCASE,
  Occcode TEXT COLLATE NOCASE, IDCard TEXT COLLATE NOCASE, PassportNo TEXT COLLATE NOCASE,
  VisaNo TEXT COLLATE NOCASE, Carregno TEXT COLLATE NOCASE, Arr TEXT COLLATE NOCASE,
  Dep TEXT COLLATE NOCASE, Bytrans TEXT COLLATE NOCASE, Guestcomment TEXT COLLATE NOCASE);

CREATE TABLE Salestlink (
  Docno TEXT COLLATE NOCASE, Roomcode TEXT COLLATE NOCASE, Item INT,
  Stcode TEXT COLLATE NOCASE, Stdes TEXT COLLATE NOCASE, Stitem INT, Stcount TEXT COLLATE NOCASE,
  Cutlocation TEXT COLLATE NOCASE, Stcut NUMERIC, Cuttype TEXT COLLATE NOCASE,
  Costtype TEXT COLLATE NOCASE, Stquan NUMERIC, Cutquan NUMERIC, Stcost NUMERIC,
  Stpricetype TEXT COLLATE NOCASE, Stprice NUMERIC, Sumstcost NUMERIC, Sumstprice NUMERIC,
  Incomecode TEXT COLLATE NOCASE, Stusercode TEXT COLLATE NOCASE);

CREATE TABLE Receivemoney (
  Docno TEXT COLLATE NOCASE, Receivetype TEXT COLLATE NOCASE, Item INT, Daypay DATETIME,
  Timepay TEXT COLLATE NOCASE, Paytype TEXT COLLATE NOCASE, Paypart TEXT COLLATE NOCASE,
  Accnumber TEXT COLLATE NOCASE, Accday DATETIME, Paymoney NUMERIC,
  Userpay TEXT COLLATE NOCASE, Transdays DATETIME, Roundcode TEXT COLLATE NOCASE);
