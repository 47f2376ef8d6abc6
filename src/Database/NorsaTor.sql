-- NorsaTor database (SQLite): sqlite3 NorsaTor.db < NorsaTor.sql. Money is "DECIMAL(18,2) REAL": read back
-- as Decimal, stored as REAL so sums keep their fractions. Dates are ISO text in DATETIME columns.

-- System: company, document numbers, users, permissions, log
CREATE TABLE Company (
  Companyname TEXT, CompanySname TEXT, Companyaddr1 TEXT, Companyaddr2 TEXT, Companytel TEXT,
  Companyfax TEXT, Companymail TEXT, Companyweb TEXT, Companytax TEXT, Companyreg TEXT, Settax TEXT,
  Taxrate "DECIMAL(18,2) REAL", Runningdoc TEXT, Runningdigit TEXT, ClearText TEXT, Formcolor TEXT,
  Seekauto TEXT, Logclear INTEGER, Dayadj INTEGER, Finetype TEXT);
CREATE TABLE Docno (
  RefNodocref TEXT, RefNodocrun INTEGER, Billtempdocref TEXT, Billtempdocrun INTEGER, Billrecvdocref TEXT,
  Billrecvdocrun INTEGER, Billtaxdocref TEXT, Billtaxdocrun INTEGER, Servicedocref TEXT,
  Servicedocrun INTEGER, Appointdocref TEXT, Appointdocrun INTEGER, Depositdocref TEXT,
  Depositdocrun INTEGER, Arcarddocref TEXT, Arcarddocrun INTEGER, Loancarddocref TEXT,
  Loancarddocrun INTEGER);
CREATE TABLE Fineformula (
  Finetype1 "DECIMAL(18,2) REAL", Finetype2 "DECIMAL(18,2) REAL", Finetype3 "DECIMAL(18,2) REAL");
CREATE TABLE Personcode (Personcode TEXT PRIMARY KEY, Personname TEXT, Passwords TEXT, Prguser TEXT);
CREATE TABLE Formlist (Formname TEXT PRIMARY KEY, Formtext TEXT);
CREATE TABLE Permission (
  Personcode TEXT, Formname TEXT, Formtext TEXT, Canopen BOOLEAN, Canadd BOOLEAN, Canedit BOOLEAN,
  Candelete BOOLEAN, Canprint BOOLEAN, Candesign BOOLEAN);
CREATE TABLE Programlog (
  Item INTEGER PRIMARY KEY AUTOINCREMENT, Systemevent TEXT, Formname TEXT, Refdoc TEXT, Days DATETIME,
  Times TEXT, Eventdata TEXT, Usercode TEXT);

-- Code tables
CREATE TABLE Zonecode (Zonecode TEXT PRIMARY KEY, Zonedes TEXT);
CREATE TABLE Locationcode (Locationcode TEXT PRIMARY KEY, Locationdes TEXT);
CREATE TABLE Accessorycode (Accscode TEXT PRIMARY KEY, Accsdes TEXT, Accscount TEXT);
CREATE TABLE Car_brand (Car_brandcode TEXT PRIMARY KEY, Car_brand TEXT);
CREATE TABLE Car_part (Car_code TEXT PRIMARY KEY, Car_part TEXT);
CREATE TABLE Electronic_brand (Electronic_brandcode TEXT PRIMARY KEY, Electronic_brand TEXT);
CREATE TABLE Electronic_part (Electronic_code TEXT PRIMARY KEY, Electronic_part TEXT);
CREATE TABLE Other_brand (Other_brandcode TEXT PRIMARY KEY, Other_brand TEXT);
CREATE TABLE Other_part (Other_code TEXT PRIMARY KEY, Other_part TEXT);
CREATE TABLE Property_part (Property_code TEXT PRIMARY KEY, Property_part TEXT);
CREATE TABLE Landzone (Landzone TEXT PRIMARY KEY, Landdes TEXT);
CREATE TABLE Servicecode (Servicecode TEXT PRIMARY KEY, Servicedes TEXT, Price "DECIMAL(18,2) REAL");
CREATE TABLE Appointcode (Appointcode TEXT PRIMARY KEY, Appointdes TEXT);
CREATE TABLE Cardtype (Cardtype TEXT PRIMARY KEY, Carddes TEXT);
CREATE TABLE Reduce (Item INTEGER PRIMARY KEY, Interres "DECIMAL(18,2) REAL", Vat "DECIMAL(18,2) REAL");

-- Stock: cars, electronics, other goods, property
CREATE TABLE Car (
  Car_machineno TEXT PRIMARY KEY, Car_code TEXT, Car_part TEXT, Car_brandcode TEXT, Car_brand TEXT,
  Car_model TEXT, Car_color TEXT, Car_modelyear INTEGER, Car_tankno TEXT, Car_gegis DATETIME, Car_regno TEXT,
  Car_province TEXT, Car_expday TEXT, Car_expmonth TEXT, Car_insureday TEXT, Car_insuremonth TEXT,
  Car_status TEXT, Comments TEXT, Refproduct TEXT, Arcardtype TEXT, Car_cost "DECIMAL(18,2) REAL",
  Other_cost "DECIMAL(18,2) REAL", Free_cost "DECIMAL(18,2) REAL", Broker "DECIMAL(18,2) REAL",
  Totalcost "DECIMAL(18,2) REAL", Totalprice "DECIMAL(18,2) REAL", Car_stock TEXT, Car_locationcode TEXT,
  Car_locationdes TEXT, Car_pictpath TEXT);
CREATE TABLE Caraccs (
  Car_machineno TEXT, Accscode TEXT, Accsdes TEXT, AccsSN TEXT, Accscount TEXT,
  Accsquan "DECIMAL(18,2) REAL");
CREATE TABLE CarOwn (
  Car_machineno TEXT PRIMARY KEY, Personocc TEXT, Personoccname TEXT, Owntitle TEXT, Ownname TEXT,
  Ownaddr1 TEXT, Ownaddr2 TEXT, Owntel TEXT, Ownidcard TEXT, Ownicardexp TEXT, Givetitle TEXT, Givename TEXT,
  Giveaddr1 TEXT, Giveaddr2 TEXT, Givetel TEXT, Giveidcard TEXT, Giveidcardexp TEXT);
CREATE TABLE Electronic (
  Electronic_SN TEXT PRIMARY KEY, Electronic_code TEXT, Electronic_part TEXT, Electronic_brandcode TEXT,
  Electronic_brand TEXT, Electronic_model TEXT, Electronic_color TEXT, Electronic_other TEXT,
  Electronic_status TEXT, Comments TEXT, Refproduct TEXT, Arcardtype TEXT,
  Electronic_cost "DECIMAL(18,2) REAL", Electronic_price "DECIMAL(18,2) REAL", Electronic_stock TEXT,
  Electronic_locationcode TEXT, Electronic_locationdes TEXT, Electronic_pictpath TEXT);
CREATE TABLE Other (
  OtherID TEXT PRIMARY KEY, Other_code TEXT, Other_part TEXT, Other_brandcode TEXT, Other_brand TEXT,
  Otherdes1 TEXT, Otherdes2 TEXT, Otherdes3 TEXT, Otherdes4 TEXT, Otherdes5 TEXT, Other_status TEXT,
  Comments TEXT, Refproduct TEXT, Arcardtype TEXT, Other_cost "DECIMAL(18,2) REAL",
  Other_price "DECIMAL(18,2) REAL", Other_count TEXT, Stocktype TEXT, Stockremain INTEGER, Other_SN TEXT,
  Other_stock TEXT, Other_locationcode TEXT, Other_locationdes TEXT, Other_pictpath TEXT);
CREATE TABLE Property (
  PropertyID TEXT PRIMARY KEY, Property_code TEXT, Property_part TEXT, Landdes1 TEXT, Landdes2 TEXT,
  Landdes3 TEXT, Landdes4 TEXT, Landdes5 TEXT, Landzone TEXT, Landdes TEXT, Owncode TEXT, Owntitle TEXT,
  Ownname TEXT, Ownaddr1 TEXT, Ownaddr2 TEXT, Owntel TEXT, Comments TEXT, Refproduct TEXT, Arcardtype TEXT,
  Property_cost "DECIMAL(18,2) REAL", Property_price "DECIMAL(18,2) REAL", Property_stock TEXT,
  Property_pictpath TEXT);

-- Customers and contracts
CREATE TABLE Arhistory (
  IDCard TEXT PRIMARY KEY, Cardtype TEXT, Carddes TEXT, Cardexp DATETIME, Artitle TEXT, Arname TEXT,
  Arnickname TEXT, Arbirthday DATETIME, Arage INTEGER, Armarriestatus TEXT, Armarrietitle TEXT,
  Armarriename TEXT, Archild INTEGER, Aroccupation TEXT, Arsalary "DECIMAL(18,2) REAL", Araddr1 TEXT,
  Araddr2 TEXT, Artel TEXT, Arfax TEXT, Armail TEXT, Araddr1_raw TEXT, Araddr2_raw TEXT, Araddr1_office TEXT,
  Araddr2_office TEXT, Artel_office TEXT, Arfax_office TEXT, Arhome TEXT, Arlevel TEXT, Photopath TEXT,
  Mappath TEXT, SMS TEXT);
CREATE TABLE Arcardhead (
  Contractno TEXT PRIMARY KEY, Days DATETIME, IDCard TEXT NOT NULL CHECK (IDCard <> ''), Artitle TEXT, Arname TEXT, Artype TEXT,
  Cardstatus TEXT, Stgroup TEXT, Refproduct TEXT, Quan "DECIMAL(18,2) REAL", Amount "DECIMAL(18,2) REAL",
  Price "DECIMAL(18,2) REAL", Down "DECIMAL(18,2) REAL", Loan "DECIMAL(18,2) REAL",
  Interestrate "DECIMAL(18,2) REAL", Interesttype TEXT, Paymenttype TEXT, Payment "DECIMAL(18,2) REAL",
  Interestcalc "DECIMAL(18,2) REAL", Interesting "DECIMAL(18,2) REAL", Total "DECIMAL(18,2) REAL",
  Taxtype TEXT, Taxrate "DECIMAL(18,2) REAL", Vat "DECIMAL(18,2) REAL", Totalall "DECIMAL(18,2) REAL",
  Loan_pay "DECIMAL(18,2) REAL", Interres_pay "DECIMAL(18,2) REAL", Vat_pay "DECIMAL(18,2) REAL",
  Pay "DECIMAL(18,2) REAL", Payround "DECIMAL(18,2) REAL", Payday INTEGER, Paytype TEXT, Paytypedes TEXT,
  Personcode TEXT, Personname TEXT, Zonecode TEXT, Zonedes TEXT, Salecode TEXT, Saledes TEXT, Comments TEXT,
  Finetype TEXT, Firstpayday DATETIME);
CREATE TABLE Arcarddetail (
  Contractno TEXT, Item INTEGER, Dateline DATETIME, Totalday INTEGER, Daypay DATETIME,
  Paymoney "DECIMAL(18,2) REAL", RefNo TEXT, Refdoctax TEXT, Loan_remain "DECIMAL(18,2) REAL",
  Interres_remain "DECIMAL(18,2) REAL", Tax_remain "DECIMAL(18,2) REAL", All_remain "DECIMAL(18,2) REAL",
  Status TEXT, PRIMARY KEY (Contractno, Item));
CREATE TABLE Arcardsecure (Contractno TEXT, SecuID TEXT, Secutitle TEXT, Secuname TEXT, Relations TEXT);
CREATE TABLE Loancardhead (
  Contractno TEXT PRIMARY KEY, Days DATETIME, IDCard TEXT, Artitle TEXT, Arname TEXT, Cardstatus TEXT,
  Stgroup TEXT, Refproduct TEXT, Quan "DECIMAL(18,2) REAL", Amount "DECIMAL(18,2) REAL",
  Price "DECIMAL(18,2) REAL", Down "DECIMAL(18,2) REAL", Loanmoney "DECIMAL(18,2) REAL",
  Interestrate "DECIMAL(18,2) REAL", Interesttype TEXT, Paytype TEXT, Paytypedes TEXT, Personcode TEXT,
  Personname TEXT, Zonecode TEXT, Zonedes TEXT, Salecode TEXT, Saledes TEXT, Comments TEXT,
  Personmoneycode TEXT, Personmoneyname TEXT);
CREATE TABLE Loancarddetail (
  Contractno TEXT, Item INTEGER, Daypay DATETIME, RefNo TEXT, Totalday INTEGER, Loan "DECIMAL(18,2) REAL",
  Interest "DECIMAL(18,2) REAL", Loan_pay "DECIMAL(18,2) REAL", Interest_pay "DECIMAL(18,2) REAL",
  Loan_remain "DECIMAL(18,2) REAL", Interest_remain "DECIMAL(18,2) REAL", Totalremain "DECIMAL(18,2) REAL",
  PRIMARY KEY (Contractno, Item));
CREATE TABLE Loancardsecure (Contractno TEXT, SecuID TEXT, Secutitle TEXT, Secuname TEXT, Relations TEXT);

-- Receipts and tax invoices
CREATE TABLE Billhead (
  RefNo TEXT PRIMARY KEY, Days DATETIME, Contractno TEXT, IDCard TEXT, Artitle TEXT, Arname TEXT,
  Araddr1 TEXT, Araddr2 TEXT, Artel TEXT, Taxtype TEXT, Taxrate "DECIMAL(18,2) REAL", Artype TEXT,
  Docno TEXT, Totalpay "DECIMAL(18,2) REAL", Totalreduce "DECIMAL(18,2) REAL",
  Reduceclose "DECIMAL(18,2) REAL", Totalamount "DECIMAL(18,2) REAL", Totaltrade "DECIMAL(18,2) REAL",
  Totaltax "DECIMAL(18,2) REAL", Totalall "DECIMAL(18,2) REAL", Depositmoney "DECIMAL(18,2) REAL",
  Realpay "DECIMAL(18,2) REAL", Usercode TEXT, Username TEXT, Comments TEXT, Billstatus TEXT);
CREATE TABLE Billdetail (
  RefNo TEXT, Paytype TEXT, Item INTEGER, Itemend INTEGER, Itemquan INTEGER, Part TEXT,
  Paymoney "DECIMAL(18,2) REAL", Loan_paymoney "DECIMAL(18,2) REAL", Interres_paymoney "DECIMAL(18,2) REAL",
  Vat_paymoney "DECIMAL(18,2) REAL");
CREATE TABLE Billpay (
  Itempay INTEGER PRIMARY KEY AUTOINCREMENT, RefNo TEXT, Payby TEXT, Paypart TEXT, Accnumber TEXT,
  Accdays TEXT, Paybymoney "DECIMAL(18,2) REAL");
CREATE TABLE Billtaxhead (
  Docno TEXT PRIMARY KEY, Days DATETIME, Contractno TEXT, IDCard TEXT, Artitle TEXT, Arname TEXT,
  Araddr1 TEXT, Araddr2 TEXT, Artel TEXT, Taxtype TEXT, Taxrate "DECIMAL(18,2) REAL",
  Totalpay "DECIMAL(18,2) REAL", Totalreduce "DECIMAL(18,2) REAL", Reduceclose "DECIMAL(18,2) REAL",
  Totalamount "DECIMAL(18,2) REAL", Totaltrade "DECIMAL(18,2) REAL", Totaltax "DECIMAL(18,2) REAL",
  Totalall "DECIMAL(18,2) REAL", Usercode TEXT, Username TEXT, Comments TEXT, Billstatus TEXT);
CREATE TABLE Billtaxdetail (
  Docno TEXT, Paytype TEXT, Item INTEGER, Itemend INTEGER, Itemquan INTEGER, Part TEXT,
  Paymoney "DECIMAL(18,2) REAL", Loan_paymoney "DECIMAL(18,2) REAL", Interres_paymoney "DECIMAL(18,2) REAL",
  Vat_paymoney "DECIMAL(18,2) REAL");

-- Deposits, services, appointments, direct mail
CREATE TABLE Deposithead (
  Contractno TEXT PRIMARY KEY, IDCard TEXT, Artitle TEXT, Arname TEXT, Araddr1 TEXT, Araddr2 TEXT,
  Artel TEXT, Payround "DECIMAL(18,2) REAL");
CREATE TABLE Depositdetail (
  Contractno TEXT, Item INTEGER, Days DATETIME, Part TEXT, Deposit "DECIMAL(18,2) REAL",
  Cutdeposit "DECIMAL(18,2) REAL", Depositremain "DECIMAL(18,2) REAL", Status TEXT,
  PRIMARY KEY (Contractno, Item));
CREATE TABLE Depositref (Contractno TEXT, Item INTEGER, RefNo TEXT, Itemcut "DECIMAL(18,2) REAL");
CREATE TABLE Servicehead (
  Docno TEXT PRIMARY KEY, Contractno TEXT, Artitle TEXT, Arname TEXT, Araddr1 TEXT, Araddr2 TEXT,
  Artel TEXT);
CREATE TABLE Servicedetail (
  Docno TEXT, Days DATETIME, Servicecode TEXT, Servicedes TEXT, Quan "DECIMAL(18,2) REAL",
  Price "DECIMAL(18,2) REAL", Total "DECIMAL(18,2) REAL", Status TEXT, RefNo TEXT);
CREATE TABLE Appoint (
  Docno TEXT PRIMARY KEY, Days DATETIME, Times TEXT, Appointcode TEXT, Appointdes TEXT, ARcardtype TEXT,
  Contractno TEXT, Artitle TEXT, Arname TEXT, Part1 TEXT, Part2 TEXT, Part3 TEXT, Part4 TEXT, Part5 TEXT,
  Usercode TEXT, Username TEXT);
CREATE TABLE Directmailhead (Directmailcode TEXT PRIMARY KEY, Directmaildes TEXT, Printstatus TEXT);
CREATE TABLE Directmaildetail (Directmailcode TEXT, IDCard TEXT, Artitle TEXT, Arname TEXT);

-- Views
CREATE VIEW View_arcard AS SELECT
  h.Contractno, h.Days, h.IDCard, h.Artitle, h.Arname, h.Artype, h.Cardstatus, h.Stgroup, h.Refproduct,
  h.Quan, h.Amount, h.Price, h.Down, h.Loan, h.Interestrate, h.Interesttype, h.Paymenttype, h.Payment,
  h.Interestcalc, h.Interesting, h.Total, h.Taxtype, h.Taxrate, h.Vat, h.Totalall, h.Loan_pay,
  h.Interres_pay, h.Vat_pay, h.Pay, h.Payround, h.Payday, h.Paytype, h.Paytypedes, h.Personcode,
  h.Personname, h.Zonecode, h.Zonedes, h.Salecode, h.Saledes, h.Comments, h.Finetype, h.Firstpayday,
  d.Item, d.Dateline, d.Totalday, d.Daypay, d.Paymoney, d.RefNo, d.Refdoctax, d.Loan_remain,
  d.Interres_remain, d.Tax_remain, d.All_remain, d.Status, a.Araddr1, a.Araddr2, a.Artel
  FROM Arcardhead h JOIN Arcarddetail d ON d.Contractno = h.Contractno
  LEFT JOIN Arhistory a ON a.IDCard = h.IDCard;
CREATE VIEW View_loancard AS SELECT
  h.Contractno, h.Days, h.IDCard, h.Artitle, h.Arname, h.Cardstatus, h.Stgroup, h.Refproduct, h.Quan,
  h.Amount, h.Price, h.Down, h.Loanmoney, h.Interestrate, h.Interesttype, h.Paytype, h.Paytypedes,
  h.Personcode, h.Personname, h.Zonecode, h.Zonedes, h.Salecode, h.Saledes, h.Comments,
  h.Personmoneycode, h.Personmoneyname, d.Item, d.Daypay, d.RefNo, d.Totalday, d.Loan, d.Interest,
  d.Loan_pay, d.Interest_pay, d.Loan_remain, d.Interest_remain, d.Totalremain
  FROM Loancardhead h JOIN Loancarddetail d ON d.Contractno = h.Contractno;
CREATE VIEW View_bill AS SELECT
  h.RefNo, h.Days, h.Contractno, h.IDCard, h.Artitle, h.Arname, h.Araddr1, h.Araddr2, h.Artel, h.Taxtype,
  h.Taxrate, h.Artype, h.Docno, h.Totalpay, h.Totalreduce, h.Reduceclose, h.Totalamount, h.Totaltrade,
  h.Totaltax, h.Totalall, h.Depositmoney, h.Realpay, h.Usercode, h.Username, h.Comments, h.Billstatus,
  d.Paytype, d.Item, d.Itemend, d.Itemquan, d.Part, d.Paymoney, d.Loan_paymoney, d.Interres_paymoney,
  d.Vat_paymoney
  FROM Billhead h JOIN Billdetail d ON d.RefNo = h.RefNo;
CREATE VIEW View_billtax AS SELECT
  h.Docno, h.Days, h.Contractno, h.IDCard, h.Artitle, h.Arname, h.Araddr1, h.Araddr2, h.Artel, h.Taxtype,
  h.Taxrate, h.Totalpay, h.Totalreduce, h.Reduceclose, h.Totalamount, h.Totaltrade, h.Totaltax,
  h.Totalall, h.Usercode, h.Username, h.Comments, h.Billstatus, d.Paytype, d.Item, d.Itemend,
  d.Itemquan, d.Part, d.Paymoney, d.Loan_paymoney, d.Interres_paymoney, d.Vat_paymoney
  FROM Billtaxhead h JOIN Billtaxdetail d ON d.Docno = h.Docno;
CREATE VIEW View_deposit AS SELECT
  h.Contractno, h.IDCard, h.Artitle, h.Arname, h.Araddr1, h.Araddr2, h.Artel, h.Payround, d.Item,
  d.Days, d.Part, d.Deposit, d.Cutdeposit, d.Depositremain, d.Status
  FROM Deposithead h JOIN Depositdetail d ON d.Contractno = h.Contractno;
CREATE VIEW View_service AS SELECT
  h.Docno, h.Contractno, h.Artitle, h.Arname, h.Araddr1, h.Araddr2, h.Artel, d.Days, d.Servicecode,
  d.Servicedes, d.Quan, d.Price, d.Total, d.Status, d.RefNo
  FROM Servicehead h JOIN Servicedetail d ON d.Docno = h.Docno;
CREATE VIEW View_carown AS SELECT
  c.Car_machineno, c.Car_code, c.Car_part, c.Car_brandcode, c.Car_brand, c.Car_model, c.Car_color,
  c.Car_modelyear, c.Car_tankno, c.Car_gegis, c.Car_regno, c.Car_province, c.Car_expday, c.Car_expmonth,
  c.Car_insureday, c.Car_insuremonth, c.Car_status, c.Comments, c.Refproduct, c.Arcardtype, c.Car_cost,
  c.Other_cost, c.Free_cost, c.Broker, c.Totalcost, c.Totalprice, c.Car_stock, c.Car_locationcode,
  c.Car_locationdes, c.Car_pictpath, o.Personocc, o.Personoccname, o.Owntitle, o.Ownname, o.Ownaddr1,
  o.Ownaddr2, o.Owntel, o.Ownidcard, o.Ownicardexp, o.Givetitle, o.Givename, o.Giveaddr1, o.Giveaddr2,
  o.Givetel, o.Giveidcard, o.Giveidcardexp
  FROM Car c JOIN CarOwn o ON o.Car_machineno = c.Car_machineno;
CREATE VIEW View_directmail AS SELECT
  h.Directmailcode, h.Directmaildes, h.Printstatus, d.IDCard, d.Artitle, d.Arname, a.Araddr1, a.Araddr2,
  a.Araddr1_raw, a.Araddr2_raw, a.Araddr1_office, a.Araddr2_office, a.Artel
  FROM Directmailhead h JOIN Directmaildetail d ON d.Directmailcode = h.Directmailcode
  LEFT JOIN Arhistory a ON a.IDCard = d.IDCard;

-- Rows the program needs: company, document numbers, fine formula, first user, screens for permissions
INSERT INTO Company VALUES ('บริษัท ตัวอย่าง จำกัด', 'ตัวอย่าง', '99 ถนนตัวอย่าง แขวงตัวอย่าง',
  'เขตตัวอย่าง กรุงเทพมหานคร 10000', '02-000-0000', '02-000-0001', 'info@example.com', 'www.example.com',
  '0000000000000', '0000000000000', '1', 7, 'Y', '5', 'Y', '1', 'Y', 15, 0, '0');
INSERT INTO Docno VALUES ('RF', 0, 'BT', 0, 'RC', 0, 'IV', 0, 'SV', 0, 'AP', 0, 'DP', 0, 'HP', 0, 'LN', 0);
INSERT INTO Fineformula VALUES (0, 0, 0);
INSERT INTO Personcode VALUES ('001', 'Admin', '1234', 'Y');
INSERT INTO Formlist VALUES
  ('Frm_accessorycode', 'บันทึกรหัสอุปกรณ์ติดรถ'),
  ('Frm_appoint', 'บันทึกการนัดหมาย'),
  ('Frm_appointcode', 'บันทึกรหัสประเภทการนัดหมาย'),
  ('Frm_arcard', 'บันทึกการ์ดลูกหนี้เช่าซื้อ'),
  ('Frm_arhistory', 'บันทึกประวัติผู้เช่าซื้อ/ผู้ค้ำ'),
  ('Frm_bill', 'บันทึกใบเสร็จรับเงิน/ใบเสร็จรับเงินชั่วคราว'),
  ('Frm_billtax', 'บันทึกใบกำกับภาษี'),
  ('Frm_car', 'บันทึกหลักทรัพย์ประเภทรถ'),
  ('Frm_carbrand', 'บันทึกรหัสยี่ห้อรถ'),
  ('Frm_cardtype', 'บันทึกรหัสประเภทบัตร'),
  ('Frm_carpart', 'บันทึกรหัสประเภทรถ'),
  ('Frm_company', 'ตั้งค่าเริ่มต้นระบบ'),
  ('Frm_deposit', 'บันทึกใบรับฝาก'),
  ('Frm_directmail', 'พิมพ์จดหมายเวียน'),
  ('Frm_docno', 'ตั้งค่าเลขที่เอกสาร'),
  ('Frm_electronic', 'บันทึกหลักทรัพย์ประเภทเครื่องใช้ไฟฟ้า'),
  ('Frm_electronicbrand', 'บันทึกรหัสยี่ห้อเครื่องใช้ไฟฟ้า'),
  ('Frm_electronicpart', 'บันทึกรหัสประเภทเครื่องใช้ไฟฟ้า'),
  ('Frm_landzone', 'บันทึกรหัสที่ตั้งหลักทรัพย์'),
  ('Frm_loancard', 'บันทึกการ์ดลูกหนี้เงินกู้'),
  ('Frm_locationcode', 'บันทึกรหัสสถานที่เก็บหลักทรัพย์'),
  ('Frm_login', 'เข้าสู่ระบบ (Program Login)'),
  ('Frm_other', 'บันทึกหลักทรัพย์ประเภทอื่นๆ'),
  ('Frm_otherbrand', 'บันทึกรหัสยี่ห้อหลักทรัพย์อื่นๆ'),
  ('Frm_otherpart', 'บันทึกรหัสประเภทหลักทรัพย์อื่นๆ'),
  ('Frm_permission', 'กำหนดสิทธิ์การใช้งานโปรแกรม'),
  ('Frm_personcode', 'บันทึกรหัสผู้ใช้งานโปรแกรม'),
  ('Frm_printcontract', 'พิมพ์สัญญาเช่าซื้อ'),
  ('Frm_printwaring', 'พิมพ์หนังสือเตือน'),
  ('Frm_programlog', 'บันทึกการใช้งานโปรแกรม (Program Transaction Log)'),
  ('Frm_property', 'บันทึกหลักทรัพย์ประเภทอสังหาริมทรัพย์'),
  ('Frm_propertypart', 'บันทึกรหัสประเภทอสังหาริมทรัพย์'),
  ('Frm_reduce', 'บันทึกส่วนลดปิดบัญชี'),
  ('Frm_repappoint', 'รายงานการนัดหมาย'),
  ('Frm_reparcard', 'รายงานการ์ดลูกหนี้เช่าซื้อ'),
  ('Frm_reparcardanalysis', 'รายงานเชิงวิเคราะห์'),
  ('Frm_reparcardremain', 'รายงานการค้างชำระลูกหนี้เช่าซื้อ'),
  ('Frm_reparhistory', 'รายงานประวัติผู้เช่าซื้อและผู้ค้ำประกัน'),
  ('Frm_repbill', 'รายงานใบเสร็จรับเงิน'),
  ('Frm_repbilltax', 'รายงานใบกำกับภาษี'),
  ('Frm_repcarstock', 'รายงานหลักทรัพย์ประเภทรถ'),
  ('Frm_repdeposit', 'รายงานใบรับฝากเงิน'),
  ('Frm_repelectronicstock', 'รายงานหลักทรัพย์ประเภทเครื่องใช้ไฟฟ้า'),
  ('Frm_reploancard', 'รายงานการ์ดลูกหนี้เงินกู้'),
  ('Frm_repotherstock', 'รายงานหลักทรัพย์ประเภทอื่นๆ'),
  ('Frm_reppropertystock', 'รายงานหลักทรัพย์ประเภทอสังหาริมทรัพย์'),
  ('Frm_repservice', 'รายงานค่าติดตามหนี้'),
  ('Frm_service', 'บันทึกค่าบริการติดตามหนี้'),
  ('Frm_servicecode', 'บันทึกอัตราค่าบริการติดตามหนี้'),
  ('Frm_zonecode', 'บันทึกรหัสเขตการเก็บเงิน');
