-- dorlavan's SQLite database (labdb.db): the tables and columns the program reads and writes.
-- The build makes labdb.db from this file when the output folder has none.

CREATE TABLE tblfirm (User_ID INTEGER PRIMARY KEY AUTOINCREMENT, User_Name TEXT, User_Address TEXT, User_GSTIN TEXT,
  User_Cname TEXT, User_Mobile TEXT, user_email TEXT, user_emailpswd TEXT, user_key TEXT,
  User_User TEXT, User_Pass TEXT, User_Scheme TEXT);

CREATE TABLE tbluser (id INTEGER PRIMARY KEY AUTOINCREMENT, userid TEXT, pass TEXT, role TEXT, access TEXT, level TEXT);

CREATE TABLE Paramtable (CounterCode TEXT, doc TEXT, nos TEXT);

CREATE TABLE tblcategory (catid INTEGER PRIMARY KEY AUTOINCREMENT, catname TEXT);

CREATE TABLE tblproduct (productid INTEGER PRIMARY KEY AUTOINCREMENT, productname TEXT, description TEXT, unit TEXT, price REAL);

CREATE TABLE tbltestheader (testid INTEGER PRIMARY KEY AUTOINCREMENT, productid TEXT, productname TEXT, type TEXT, hsn TEXT,
  price REAL, heading TEXT, method TEXT, comment TEXT, newpage INTEGER);

CREATE TABLE tbltestdetails (did INTEGER PRIMARY KEY AUTOINCREMENT, hid INTEGER, val1 TEXT, val2 TEXT, val3 TEXT, val4 TEXT,
  val5 TEXT, min TEXT, max TEXT, mf TEXT, testcode TEXT, indv_method TEXT);

CREATE TABLE tblsuggestions (suname TEXT, proid TEXT, susc TEXT, testid INTEGER, abnormal TEXT);

CREATE TABLE tblrefrange (rrid INTEGER PRIMARY KEY AUTOINCREMENT, rrname TEXT, proid TEXT, rrsc TEXT, testid INTEGER, hi TEXT, low TEXT);

CREATE TABLE tblautorefrange (arrid INTEGER PRIMARY KEY AUTOINCREMENT, testid INTEGER, testcode TEXT, gender TEXT,
  daysfrom INTEGER, daysto INTEGER, refrange TEXT, hi TEXT, low TEXT);

CREATE TABLE tblpackage (packid INTEGER PRIMARY KEY AUTOINCREMENT, packname TEXT, packrate REAL, packtest TEXT);

CREATE TABLE tbldoctor (docid INTEGER PRIMARY KEY AUTOINCREMENT, docname TEXT);

CREATE TABLE tblagent (agid INTEGER PRIMARY KEY AUTOINCREMENT, agname TEXT);

CREATE TABLE tblagentrate (agid INTEGER, testid INTEGER, rate REAL);

CREATE TABLE tblclient (clientid INTEGER PRIMARY KEY AUTOINCREMENT, upid TEXT, title TEXT, clientname TEXT, father TEXT,
  sex TEXT, age TEXT, dmy TEXT, mobile TEXT, adress TEXT, f1 TEXT, f2 TEXT, f3 TEXT);

CREATE TABLE tblSalesInvoiceHeader (id INTEGER PRIMARY KEY AUTOINCREMENT, invno TEXT, clientid INTEGER, edate TEXT, ddate TEXT,
  disper REAL, othercharges REAL, paidamount REAL, paymenttype TEXT, remarks TEXT, subtotal REAL, discount REAL, total REAL,
  balance REAL, status TEXT, due REAL, updatedate TEXT, userid INTEGER, hosgroup INTEGER, refby INTEGER);

CREATE TABLE tblSalesInvoiceDetails (id INTEGER PRIMARY KEY AUTOINCREMENT, headerid INTEGER, productid INTEGER, productname TEXT,
  description TEXT, unit TEXT, qty REAL, price REAL, amount REAL, reporting TEXT);

CREATE TABLE tblreceipt (rh_id INTEGER PRIMARY KEY AUTOINCREMENT, theaderid INTEGER, tamount REAL, tmode TEXT, tpaymentdate TEXT,
  tremarks TEXT, tuserid INTEGER);

CREATE TABLE tblreportheader (reid INTEGER PRIMARY KEY AUTOINCREMENT, billingid INTEGER, userid INTEGER, repno INTEGER,
  repdate TEXT, heading TEXT, method TEXT, comment TEXT, newpage INTEGER);

CREATE TABLE tblreportdetails (redid INTEGER PRIMARY KEY AUTOINCREMENT, reid INTEGER, val1 TEXT, val2 TEXT, val3 TEXT, val4 TEXT,
  val5 TEXT, min TEXT, max TEXT, bold TEXT, testcode TEXT, indv_method TEXT);

-- The first user, admin / admin, with every right the code checks; pass holds User_Entry.pswd_en("admin").
INSERT INTO tbluser (userid, pass, role, access, level) VALUES ('admin',
  '8C6976E5B5410415BDE908BD4DEE15DFB167A9C873FC4BB8A81F6F2AB448A918', 'admin',
  'master#new-entry#view_entry#cashbook#user#mis_report#profile#setting#backup#new-entry-modify#new-entry-reporting',
  'admin#EDIT#DELETE');

-- The associate "0" / "-" that every new invoice starts with.
INSERT INTO tblagent (agid, agname) VALUES (0, '-');

-- One test type: a saved test opens again only through its tblcategory row, and no form makes categories.
INSERT INTO tblcategory (catname) VALUES ('GENERAL');
