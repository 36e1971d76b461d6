-- The rows needed to start and log in: the company settings (the defaults Frm_main starts with;
-- no business day yet, so the first login offers today, Frm_login.ShowTransdays),
-- one user who may log in (code 001, password admin) and the running numbers of the documents.
INSERT INTO Company (Companyname, CompanySname, Companyaddr1, Companyaddr2, Companytel,
  Companyfax, Companymail, Companyweb, Companytax, Companyreg, Settax, Taxrate, Runningdoc,
  Runningdigit, Datebegin, Transdays, ClearText, Printbilltype, Billtaxfile, Billtaxpreview,
  Billtmpfile, Billtmppreview, Depositfile, Depositpreview, FolioPrinttype, Foliofile,
  Foliopreview, Timechkin, Timechkout, Formcolor, Seekauto, Logclear)
VALUES ('Example Hospitality Systems Co.', 'EH', '123 ถนนตัวอย่าง ตำบลตัวอย่าง',
  'อำเภอตัวอย่าง จังหวัดตัวอย่าง 10000', '02-5550100', '02-5550101',
  'info@examplehospitality.example', 'http://www.examplehospitality.example', '0 00 0 00000 0',
  'REG-0000', '1', 7, 'Y', 5, '2006-01-01 00:00:00', NULL, 'Y', '1', '', 'Y',
  '', 'Y', '', 'Y', '1', '', 'Y', '06:00', '12:00', '3', 'N', 0);

INSERT INTO Personcode (Personcode, Persontitle, Personname, Passwords, Prguser)
VALUES ('001', 'Mr.', 'Admin', 'admin', 'Y');

INSERT INTO Docno (Ardocref, Ardocrun, Apdocref, Apdocrun, Stcoderef, Stcoderun, Recvstdocref,
  Recvstdocrun, Opendocref, Opendocrun, Reservationdocref, Reservationdocrun, Foliodocref,
  Foliodocrun, Tempdocref, Tempdocrun, Taxdocref, Taxdocrun, Repairdocref, Repairdocrun,
  Housekeepingdocref, Housekeepingdocrun, Openstroomdocref, Openstroomdocrun)
VALUES ('AR', 0, 'AP', 0, 'ST', 0, 'RC', 0, 'OP', 0, 'RS', 0, 'FO', 0, 'TM', 0, 'TX', 0, 'RP', 0,
  'HK', 0, 'OR', 0);
