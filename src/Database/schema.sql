-- The MariaDB schema of the program (database type 2): every table and view its SQL names, with the
-- columns it reads and writes, typed from how the code uses them. Codes and names are text,
-- one-character choices (Y/N, 1 to 4) short text, amounts DECIMAL, instalment numbers INT, dates DATE.
-- Text and numbers default to empty and 0, so that a column an INSERT leaves out reads back as a
-- value, not NULL. Dates default to NULL (the code tests them with IsDBNull).
-- One section per table, the views at the end.
SET NAMES utf8mb4;

-- ---------------------------------------------------------------- settings, users, log
CREATE TABLE Company (
  Companyname VARCHAR(255) DEFAULT '', CompanySname VARCHAR(50) DEFAULT '',
  Companybranchcode VARCHAR(50) DEFAULT '',
  Companyaddr1 VARCHAR(255) DEFAULT '', Companyaddr2 VARCHAR(255) DEFAULT '',
  Companytel VARCHAR(100) DEFAULT '', Companyfax VARCHAR(100) DEFAULT '',
  Companymail VARCHAR(100) DEFAULT '', Companyweb VARCHAR(100) DEFAULT '',
  Companytax VARCHAR(50) DEFAULT '', Companyreg VARCHAR(50) DEFAULT '',
  Settax VARCHAR(10) DEFAULT '1', Taxrate DECIMAL(18,2) DEFAULT 0,
  Runningdoc VARCHAR(10) DEFAULT 'Y', Runningdigit VARCHAR(10) DEFAULT '5',
  ClearText VARCHAR(10) DEFAULT 'Y', Formcolor VARCHAR(10) DEFAULT '1', Seekauto VARCHAR(10) DEFAULT 'Y',
  Logclear INT DEFAULT 0, Dayadj INT DEFAULT 0, Finetype VARCHAR(10) DEFAULT '1',
  Finetype1 DECIMAL(18,2) DEFAULT 0, Finetype2 DECIMAL(18,2) DEFAULT 0, Finetype3 DECIMAL(18,2) DEFAULT 0
);

-- Fine rates: Finetype1 and 3 are percentages, Finetype2 an amount per overdue instalment.
CREATE TABLE Fineformula (
  Finetype1 DECIMAL(18,2) DEFAULT 0, Finetype2 DECIMAL(18,2) DEFAULT 0, Finetype3 DECIMAL(18,2) DEFAULT 0
);

-- Running document numbers: prefix (…docref) and last number used (…docrun).
CREATE TABLE Docno (
  RefNodocref VARCHAR(20) DEFAULT '', RefNodocrun INT DEFAULT 0,
  Billtempdocref VARCHAR(20) DEFAULT '', Billtempdocrun INT DEFAULT 0,
  Billrecvdocref VARCHAR(20) DEFAULT '', Billrecvdocrun INT DEFAULT 0,
  Billtaxdocref VARCHAR(20) DEFAULT '', Billtaxdocrun INT DEFAULT 0,
  Servicedocref VARCHAR(20) DEFAULT '', Servicedocrun INT DEFAULT 0,
  Appointdocref VARCHAR(20) DEFAULT '', Appointdocrun INT DEFAULT 0,
  Depositdocref VARCHAR(20) DEFAULT '', Depositdocrun INT DEFAULT 0,
  Arcarddocref VARCHAR(20) DEFAULT '', Arcarddocrun INT DEFAULT 0,
  Loancarddocref VARCHAR(20) DEFAULT '', Loancarddocrun INT DEFAULT 0,
  Arcreditdocref VARCHAR(20) DEFAULT '', Arcreditdocrun INT DEFAULT 0,
  Opendocref VARCHAR(20) DEFAULT '', Opendocrun INT DEFAULT 0,
  Recvdocref VARCHAR(20) DEFAULT '', Recvdocrun INT DEFAULT 0
);

-- Staff and users: Personcode is the Usercode that Permission rows and the login use.
CREATE TABLE Personcode (
  Personcode VARCHAR(50) NOT NULL PRIMARY KEY, Persontitle VARCHAR(50) DEFAULT '',
  Personname VARCHAR(255) DEFAULT '', Personpassword VARCHAR(50) DEFAULT ''
);

CREATE TABLE Permission (
  Usercode VARCHAR(50) NOT NULL, Formname VARCHAR(100) NOT NULL,
  Canopen VARCHAR(10) DEFAULT 'Y', Canadd VARCHAR(10) DEFAULT 'Y', Canedit VARCHAR(10) DEFAULT 'Y',
  Candelete VARCHAR(10) DEFAULT 'Y', Canprint VARCHAR(10) DEFAULT 'Y', Candesign VARCHAR(10) DEFAULT 'Y',
  PRIMARY KEY (Usercode, Formname)
);

CREATE TABLE Programlog (
  Systemevent VARCHAR(255) DEFAULT '', Formname VARCHAR(100) DEFAULT '', Refdoc VARCHAR(100) DEFAULT '',
  Days DATE NULL, Times VARCHAR(10) DEFAULT '', Eventdata VARCHAR(10) DEFAULT '',
  Usercode VARCHAR(50) DEFAULT '', Comments VARCHAR(1000) DEFAULT '',
  KEY (Days)
);

-- ---------------------------------------------------------------- code tables
CREATE TABLE Reasoncode (Reasoncode VARCHAR(50) NOT NULL PRIMARY KEY, Reasondes VARCHAR(255) DEFAULT '');
CREATE TABLE Locationcode (Locationcode VARCHAR(50) NOT NULL PRIMARY KEY, Locationdes VARCHAR(255) DEFAULT '');
CREATE TABLE Zonecode (Zonecode VARCHAR(50) NOT NULL PRIMARY KEY, Zonedes VARCHAR(255) DEFAULT '');
CREATE TABLE Cardtype (Cardtype VARCHAR(50) NOT NULL PRIMARY KEY, Carddes VARCHAR(255) DEFAULT '');
CREATE TABLE Servicecode (Servicecode VARCHAR(50) NOT NULL PRIMARY KEY, Servicedes VARCHAR(255) DEFAULT '');
-- Appointments with a customer about a contract (Frm_appoint, Frm_repappoint). Cardtype 1 Arcard, 2 Arcredit.
CREATE TABLE Appoint (
  Docno VARCHAR(50) NOT NULL PRIMARY KEY, Days DATE NULL, Cardtype VARCHAR(10) DEFAULT '',
  Contractno VARCHAR(50) DEFAULT '', IDCard VARCHAR(50) DEFAULT '', Artitle VARCHAR(50) DEFAULT '',
  Arname VARCHAR(255) DEFAULT '', Appointday DATE NULL, Appointcode VARCHAR(50) DEFAULT '',
  Appointdes VARCHAR(255) DEFAULT '', Comments VARCHAR(1000) DEFAULT '',
  Usercode VARCHAR(50) DEFAULT '', Username VARCHAR(255) DEFAULT '',
  KEY (Contractno), KEY (Appointday)
);

CREATE TABLE Appointcode (Appointcode VARCHAR(50) NOT NULL PRIMARY KEY, Appointdes VARCHAR(255) DEFAULT '');
CREATE TABLE Promotioncode (Promotioncode VARCHAR(50) NOT NULL PRIMARY KEY, Promotiondes VARCHAR(255) DEFAULT '');
CREATE TABLE Assetcode (Assetcode VARCHAR(50) NOT NULL PRIMARY KEY, Assetdes VARCHAR(255) DEFAULT '');
CREATE TABLE Landzone (Landzone VARCHAR(50) NOT NULL PRIMARY KEY, Landdes VARCHAR(255) DEFAULT '');
CREATE TABLE Accessorycode (
  Accscode VARCHAR(50) NOT NULL PRIMARY KEY, Accsdes VARCHAR(255) DEFAULT '', Accscount VARCHAR(50) DEFAULT ''
);
CREATE TABLE Car_part (Car_code VARCHAR(50) NOT NULL PRIMARY KEY, Car_part VARCHAR(255) DEFAULT '');
CREATE TABLE Car_brand (Car_brandcode VARCHAR(50) NOT NULL PRIMARY KEY, Car_brand VARCHAR(255) DEFAULT '');
CREATE TABLE Electronic_part (Electronic_code VARCHAR(50) NOT NULL PRIMARY KEY, Electronic_part VARCHAR(255) DEFAULT '');
CREATE TABLE Electronic_brand (Electronic_brandcode VARCHAR(50) NOT NULL PRIMARY KEY, Electronic_brand VARCHAR(255) DEFAULT '');
CREATE TABLE Other_part (Other_code VARCHAR(50) NOT NULL PRIMARY KEY, Other_part VARCHAR(255) DEFAULT '');
CREATE TABLE Other_brand (Other_brandcode VARCHAR(50) NOT NULL PRIMARY KEY, Other_brand VARCHAR(255) DEFAULT '');
CREATE TABLE Property_part (Property_code VARCHAR(50) NOT NULL PRIMARY KEY, Property_part VARCHAR(255) DEFAULT '');

-- Early-close discount per instalment number: percentages of the remaining interest and tax.
CREATE TABLE Reduce (Item INT NOT NULL PRIMARY KEY, Interres DECIMAL(18,2) DEFAULT 0, Vat DECIMAL(18,2) DEFAULT 0);

-- ---------------------------------------------------------------- customers
CREATE TABLE Arhistory (
  IDCard VARCHAR(50) NOT NULL PRIMARY KEY, Cardtype VARCHAR(50) DEFAULT '', Carddes VARCHAR(255) DEFAULT '',
  Cardexp DATE NULL, Artitle VARCHAR(50) DEFAULT '', Arname VARCHAR(255) DEFAULT '',
  Arnickname VARCHAR(100) DEFAULT '', Arbirthday DATE NULL, Arage INT DEFAULT 0, Arsex VARCHAR(10) DEFAULT '',
  Arsalary DECIMAL(18,2) DEFAULT 0, Arincome DECIMAL(18,2) DEFAULT 0, Totalincome DECIMAL(18,2) DEFAULT 0,
  Aroccupation VARCHAR(255) DEFAULT '', Artaxid VARCHAR(50) DEFAULT '', Arbranchcode VARCHAR(50) DEFAULT '',
  Armarriestatus VARCHAR(10) DEFAULT '', Armarrietitle VARCHAR(50) DEFAULT '', Armarriename VARCHAR(255) DEFAULT '',
  Archild INT DEFAULT 0,
  Araddr1 VARCHAR(255) DEFAULT '', Araddr2 VARCHAR(255) DEFAULT '', Artel VARCHAR(100) DEFAULT '',
  Arfax VARCHAR(100) DEFAULT '', Armail VARCHAR(100) DEFAULT '',
  Araddr1_raw VARCHAR(255) DEFAULT '', Araddr2_raw VARCHAR(255) DEFAULT '',
  Araddr1_office VARCHAR(255) DEFAULT '', Araddr2_office VARCHAR(255) DEFAULT '',
  Artel_office VARCHAR(100) DEFAULT '', Arfax_office VARCHAR(100) DEFAULT '', SMS VARCHAR(100) DEFAULT '',
  Arhome VARCHAR(10) DEFAULT '', Arlevel VARCHAR(10) DEFAULT '', Senddoc VARCHAR(10) DEFAULT '',
  Comments VARCHAR(1000) DEFAULT '', Latitude VARCHAR(50) DEFAULT '', Longitude VARCHAR(50) DEFAULT '',
  Arpassword VARCHAR(50) DEFAULT '', Arpicture LONGBLOB NULL,
  KEY (Arname)
);

-- ---------------------------------------------------------------- hire purchase (Arcard)
CREATE TABLE Arcardhead (
  Contractno VARCHAR(50) NOT NULL PRIMARY KEY, Days DATE NULL, IDCard VARCHAR(50) DEFAULT '',
  Artitle VARCHAR(50) DEFAULT '', Arname VARCHAR(255) DEFAULT '', Artaxid VARCHAR(50) DEFAULT '',
  Arbranchcode VARCHAR(50) DEFAULT '', Artype VARCHAR(10) DEFAULT '', Cardstatus VARCHAR(10) DEFAULT '',
  Stgroup VARCHAR(10) DEFAULT '', Refproduct VARCHAR(50) DEFAULT '', Quan DECIMAL(18,2) DEFAULT 0,
  Amount DECIMAL(18,2) DEFAULT 0, Price DECIMAL(18,2) DEFAULT 0, Down DECIMAL(18,2) DEFAULT 0,
  Loan DECIMAL(18,2) DEFAULT 0, Interestrate DECIMAL(18,4) DEFAULT 0, Interesttype VARCHAR(10) DEFAULT '',
  Paymenttype VARCHAR(10) DEFAULT '', Payment DECIMAL(18,2) DEFAULT 0, Interestcalc DECIMAL(18,2) DEFAULT 0,
  Interesting DECIMAL(18,2) DEFAULT 0, Total DECIMAL(18,2) DEFAULT 0, Taxtype VARCHAR(10) DEFAULT '',
  Taxrate DECIMAL(18,2) DEFAULT 0, Vat DECIMAL(18,2) DEFAULT 0, Totalall DECIMAL(18,2) DEFAULT 0,
  Loan_pay DECIMAL(18,2) DEFAULT 0, Interres_pay DECIMAL(18,2) DEFAULT 0, Vat_pay DECIMAL(18,2) DEFAULT 0,
  Pay DECIMAL(18,2) DEFAULT 0, Payround DECIMAL(18,2) DEFAULT 0, Payday INT DEFAULT 0,
  Paytype VARCHAR(10) DEFAULT '', Paytypedes VARCHAR(255) DEFAULT '',
  Personcode VARCHAR(50) DEFAULT '', Personname VARCHAR(255) DEFAULT '',
  Zonecode VARCHAR(50) DEFAULT '', Zonedes VARCHAR(255) DEFAULT '',
  Salecode VARCHAR(50) DEFAULT '', Saledes VARCHAR(255) DEFAULT '', Comments VARCHAR(1000) DEFAULT '',
  Finetype VARCHAR(10) DEFAULT '', Firstpayday DATE NULL, Taxcalctype VARCHAR(10) DEFAULT '',
  KEY (IDCard), KEY (Days)
);

CREATE TABLE Arcarddetail (
  Contractno VARCHAR(50) NOT NULL, Item INT NOT NULL DEFAULT 0, Dateline DATE NULL, Daypay DATE NULL,
  Totalday INT DEFAULT 0, Paymoney DECIMAL(18,2) DEFAULT 0, RefNo VARCHAR(50) DEFAULT '',
  Refdoctax VARCHAR(50) DEFAULT '', Loan_remain DECIMAL(18,2) DEFAULT 0, Interres_remain DECIMAL(18,2) DEFAULT 0,
  Tax_remain DECIMAL(18,2) DEFAULT 0, All_remain DECIMAL(18,2) DEFAULT 0, Status VARCHAR(10) DEFAULT 'N',
  KEY (Contractno, Item)
);

CREATE TABLE Arcardsecure (
  Contractno VARCHAR(50) NOT NULL, SecuID VARCHAR(50) DEFAULT '', Secutitle VARCHAR(50) DEFAULT '',
  Secuname VARCHAR(255) DEFAULT '', Relations VARCHAR(255) DEFAULT '',
  KEY (Contractno), KEY (SecuID)
);

-- ---------------------------------------------------------------- leasing (Arcredit)
CREATE TABLE Arcredithead (
  Contractno VARCHAR(50) NOT NULL PRIMARY KEY, Days DATE NULL, IDCard VARCHAR(50) DEFAULT '',
  Artitle VARCHAR(50) DEFAULT '', Arname VARCHAR(255) DEFAULT '', Artaxid VARCHAR(50) DEFAULT '',
  Arbranchcode VARCHAR(50) DEFAULT '', Artype VARCHAR(10) DEFAULT '', Cardstatus VARCHAR(10) DEFAULT '',
  Stgroup VARCHAR(10) DEFAULT '', Refproduct VARCHAR(50) DEFAULT '', Quan DECIMAL(18,2) DEFAULT 0,
  Amount DECIMAL(18,2) DEFAULT 0, Price DECIMAL(18,2) DEFAULT 0, Down DECIMAL(18,2) DEFAULT 0,
  Loan DECIMAL(18,2) DEFAULT 0, Interestrate DECIMAL(18,4) DEFAULT 0, Payment DECIMAL(18,2) DEFAULT 0,
  Taxtype VARCHAR(10) DEFAULT '', Taxrate DECIMAL(18,2) DEFAULT 0, Taxcalctype VARCHAR(10) DEFAULT '',
  Interesting DECIMAL(18,2) DEFAULT 0, Vat DECIMAL(18,2) DEFAULT 0, Totalall DECIMAL(18,2) DEFAULT 0,
  Lowpayment DECIMAL(18,2) DEFAULT 0, Monthpayment DECIMAL(18,2) DEFAULT 0, Payday INT DEFAULT 0,
  Firstpayday DATE NULL, Paytype VARCHAR(10) DEFAULT '', Paytypedes VARCHAR(255) DEFAULT '',
  Personcode VARCHAR(50) DEFAULT '', Personname VARCHAR(255) DEFAULT '',
  Zonecode VARCHAR(50) DEFAULT '', Zonedes VARCHAR(255) DEFAULT '',
  Salecode VARCHAR(50) DEFAULT '', Saledes VARCHAR(255) DEFAULT '', Comments VARCHAR(1000) DEFAULT '',
  Finetype VARCHAR(10) DEFAULT '', Assetcode VARCHAR(50) DEFAULT '', Assetdes VARCHAR(255) DEFAULT '',
  KEY (IDCard), KEY (Days)
);

CREATE TABLE Arcreditdetail (
  Contractno VARCHAR(50) NOT NULL, Item INT NOT NULL DEFAULT 0, Dateline DATE NULL, Daypay DATE NULL,
  Dayinmonth INT DEFAULT 0, Totalday INT DEFAULT 0, RefNo VARCHAR(50) DEFAULT '', Refdoctax VARCHAR(50) DEFAULT '',
  Loanpay DECIMAL(18,2) DEFAULT 0, Interrespay DECIMAL(18,2) DEFAULT 0, Tradepay DECIMAL(18,2) DEFAULT 0,
  Taxpay DECIMAL(18,2) DEFAULT 0, Paymoney DECIMAL(18,2) DEFAULT 0, Finemoney DECIMAL(18,2) DEFAULT 0,
  Loanremain DECIMAL(18,2) DEFAULT 0, Interresremain DECIMAL(18,2) DEFAULT 0, Taxremain DECIMAL(18,2) DEFAULT 0,
  Allremain DECIMAL(18,2) DEFAULT 0, Status VARCHAR(10) DEFAULT 'N', Interestitem DECIMAL(18,4) DEFAULT 0,
  KEY (Contractno, Item)
);

CREATE TABLE Arcreditsecure (
  Contractno VARCHAR(50) NOT NULL, SecuID VARCHAR(50) DEFAULT '', Secutitle VARCHAR(50) DEFAULT '',
  Secuname VARCHAR(255) DEFAULT '', Relations VARCHAR(255) DEFAULT '',
  KEY (Contractno), KEY (SecuID)
);

-- Interest rate steps of a leasing contract: from instalment Itemstart on, the rate Interest.
CREATE TABLE Arcreditinterest (
  Contractno VARCHAR(50) NOT NULL, Items INT DEFAULT 0, Interest DECIMAL(18,4) DEFAULT 0, Itemstart INT DEFAULT 0,
  KEY (Contractno)
);

-- ---------------------------------------------------------------- loans (Loancard)
CREATE TABLE Loancardhead (
  Contractno VARCHAR(50) NOT NULL PRIMARY KEY, Days DATE NULL, IDCard VARCHAR(50) DEFAULT '',
  Artitle VARCHAR(50) DEFAULT '', Arname VARCHAR(255) DEFAULT '', Cardstatus VARCHAR(10) DEFAULT '',
  Stgroup VARCHAR(10) DEFAULT '', Refproduct VARCHAR(50) DEFAULT '', Quan DECIMAL(18,2) DEFAULT 0,
  Amount DECIMAL(18,2) DEFAULT 0, Price DECIMAL(18,2) DEFAULT 0, Down DECIMAL(18,2) DEFAULT 0,
  Loan DECIMAL(18,2) DEFAULT 0, Interestrate DECIMAL(18,4) DEFAULT 0, Interesttype VARCHAR(10) DEFAULT '',
  Paytype VARCHAR(10) DEFAULT '', Paytypedes VARCHAR(255) DEFAULT '',
  Personcode VARCHAR(50) DEFAULT '', Personname VARCHAR(255) DEFAULT '',
  Zonecode VARCHAR(50) DEFAULT '', Zonedes VARCHAR(255) DEFAULT '',
  Salecode VARCHAR(50) DEFAULT '', Saledes VARCHAR(255) DEFAULT '', Comments VARCHAR(1000) DEFAULT '',
  Personmoneycode VARCHAR(50) DEFAULT '', Personmoneyname VARCHAR(255) DEFAULT '',
  KEY (IDCard), KEY (Days)
);

-- One row per payment: interest due, what was paid, and what remains after it.
CREATE TABLE Loancarddetail (
  Contractno VARCHAR(50) NOT NULL, Item INT NOT NULL DEFAULT 0, Daypay DATE NULL, RefNo VARCHAR(50) DEFAULT '',
  Interest DECIMAL(18,2) DEFAULT 0, Loan_pay DECIMAL(18,2) DEFAULT 0, Interest_pay DECIMAL(18,2) DEFAULT 0,
  Loan_remain DECIMAL(18,2) DEFAULT 0, Interest_remain DECIMAL(18,2) DEFAULT 0, Totalremain DECIMAL(18,2) DEFAULT 0,
  KEY (Contractno, Item)
);

CREATE TABLE Loancardsecure (
  Contractno VARCHAR(50) NOT NULL, SecuID VARCHAR(50) DEFAULT '', Secutitle VARCHAR(50) DEFAULT '',
  Secuname VARCHAR(255) DEFAULT '', Relations VARCHAR(255) DEFAULT '',
  KEY (Contractno), KEY (SecuID)
);

-- ---------------------------------------------------------------- bills (receipts)
CREATE TABLE Billhead (
  RefNo VARCHAR(50) NOT NULL PRIMARY KEY, Days DATE NULL, Cardtype VARCHAR(10) DEFAULT '',
  Contractno VARCHAR(50) DEFAULT '', IDCard VARCHAR(50) DEFAULT '', Artitle VARCHAR(50) DEFAULT '',
  Arname VARCHAR(255) DEFAULT '', Araddr1 VARCHAR(255) DEFAULT '', Araddr2 VARCHAR(255) DEFAULT '',
  Artel VARCHAR(100) DEFAULT '', Artaxid VARCHAR(50) DEFAULT '', Arbranchcode VARCHAR(50) DEFAULT '',
  Taxtype VARCHAR(10) DEFAULT '', Taxrate DECIMAL(18,2) DEFAULT 0, Artype VARCHAR(10) DEFAULT '',
  Docno VARCHAR(50) DEFAULT '', Totalpay DECIMAL(18,2) DEFAULT 0, Totalreduce DECIMAL(18,2) DEFAULT 0,
  Reduceclose DECIMAL(18,2) DEFAULT 0, Totalamount DECIMAL(18,2) DEFAULT 0, Totaltrade DECIMAL(18,2) DEFAULT 0,
  Totaltax DECIMAL(18,2) DEFAULT 0, Totalall DECIMAL(18,2) DEFAULT 0, Depositmoney DECIMAL(18,2) DEFAULT 0,
  Realpay DECIMAL(18,2) DEFAULT 0, Usercode VARCHAR(50) DEFAULT '', Username VARCHAR(255) DEFAULT '',
  Comments VARCHAR(1000) DEFAULT '', Billstatus VARCHAR(10) DEFAULT '1',
  KEY (Contractno), KEY (Days), KEY (Docno)
);

CREATE TABLE Billdetail (
  RefNo VARCHAR(50) NOT NULL, Paytype VARCHAR(10) DEFAULT '', Item INT DEFAULT 0, Itemend INT DEFAULT 0,
  Itemquan INT DEFAULT 0, Part VARCHAR(255) DEFAULT '', Paymoney DECIMAL(18,2) DEFAULT 0,
  Loan_paymoney DECIMAL(18,2) DEFAULT 0, Interres_paymoney DECIMAL(18,2) DEFAULT 0, Vat_paymoney DECIMAL(18,2) DEFAULT 0,
  KEY (RefNo)
);

-- How a bill was paid. Itempay keeps the order the lines were entered in.
CREATE TABLE Billpay (
  Itempay INT NOT NULL AUTO_INCREMENT, RefNo VARCHAR(50) NOT NULL, Payby VARCHAR(10) DEFAULT '',
  Paypart VARCHAR(255) DEFAULT '', Accnumber VARCHAR(100) DEFAULT '', Accdays VARCHAR(50) DEFAULT '',
  Paybymoney DECIMAL(18,2) DEFAULT 0,
  KEY (Itempay), KEY (RefNo)
);

-- ---------------------------------------------------------------- tax invoices
CREATE TABLE Billtaxhead (
  Docno VARCHAR(50) NOT NULL PRIMARY KEY, Days DATE NULL, Cardtype VARCHAR(10) DEFAULT '',
  Contractno VARCHAR(50) DEFAULT '', IDCard VARCHAR(50) DEFAULT '', Artitle VARCHAR(50) DEFAULT '',
  Arname VARCHAR(255) DEFAULT '', Araddr1 VARCHAR(255) DEFAULT '', Araddr2 VARCHAR(255) DEFAULT '',
  Artel VARCHAR(100) DEFAULT '', Artaxid VARCHAR(50) DEFAULT '', Arbranchcode VARCHAR(50) DEFAULT '',
  Taxtype VARCHAR(10) DEFAULT '', Taxrate DECIMAL(18,2) DEFAULT 0, Totalpay DECIMAL(18,2) DEFAULT 0,
  Totalreduce DECIMAL(18,2) DEFAULT 0, Reduceclose DECIMAL(18,2) DEFAULT 0, Totalamount DECIMAL(18,2) DEFAULT 0,
  Totaltrade DECIMAL(18,2) DEFAULT 0, Totaltax DECIMAL(18,2) DEFAULT 0, Totalall DECIMAL(18,2) DEFAULT 0,
  Usercode VARCHAR(50) DEFAULT '', Username VARCHAR(255) DEFAULT '', Comments VARCHAR(1000) DEFAULT '',
  Billstatus VARCHAR(10) DEFAULT '1',
  KEY (Contractno), KEY (Days)
);

CREATE TABLE Billtaxdetail (
  Docno VARCHAR(50) NOT NULL, Paytype VARCHAR(10) DEFAULT '', Item INT DEFAULT 0, Itemend INT DEFAULT 0,
  Itemquan INT DEFAULT 0, Part VARCHAR(255) DEFAULT '', Paymoney DECIMAL(18,2) DEFAULT 0,
  Loan_paymoney DECIMAL(18,2) DEFAULT 0, Interres_paymoney DECIMAL(18,2) DEFAULT 0, Vat_paymoney DECIMAL(18,2) DEFAULT 0,
  KEY (Docno)
);

-- ---------------------------------------------------------------- deposits
CREATE TABLE Deposithead (
  Contractno VARCHAR(50) NOT NULL PRIMARY KEY, IDCard VARCHAR(50) DEFAULT '', Artitle VARCHAR(50) DEFAULT '',
  Arname VARCHAR(255) DEFAULT '', Araddr1 VARCHAR(255) DEFAULT '', Araddr2 VARCHAR(255) DEFAULT '',
  Artel VARCHAR(100) DEFAULT '', Payround DECIMAL(18,2) DEFAULT 0, Cardtype VARCHAR(10) DEFAULT ''
);

CREATE TABLE Depositdetail (
  Contractno VARCHAR(50) NOT NULL, Item INT DEFAULT 0, Days DATE NULL, Part VARCHAR(255) DEFAULT '',
  Deposit DECIMAL(18,2) DEFAULT 0, Cutdeposit DECIMAL(18,2) DEFAULT 0, Depositremain DECIMAL(18,2) DEFAULT 0,
  Status VARCHAR(10) DEFAULT 'N',
  KEY (Contractno, Item)
);

-- Which bill (RefNo) used how much (Itemcut) of deposit line Item.
CREATE TABLE Depositref (
  Contractno VARCHAR(50) NOT NULL, Item INT DEFAULT 0, RefNo VARCHAR(50) DEFAULT '', Itemcut DECIMAL(18,2) DEFAULT 0,
  KEY (Contractno), KEY (RefNo)
);

-- ---------------------------------------------------------------- services charged to a contract
CREATE TABLE Servicehead (
  Docno VARCHAR(50) NOT NULL PRIMARY KEY, Days DATE NULL, Cardtype VARCHAR(10) DEFAULT '',
  Contractno VARCHAR(50) DEFAULT '', IDCard VARCHAR(50) DEFAULT '', Artitle VARCHAR(50) DEFAULT '',
  Arname VARCHAR(255) DEFAULT '', Totalall DECIMAL(18,2) DEFAULT 0, Comments VARCHAR(1000) DEFAULT '',
  Usercode VARCHAR(50) DEFAULT '', Username VARCHAR(255) DEFAULT '',
  KEY (Contractno)
);

-- Status N = not yet billed. A bill sets Y and its RefNo.
CREATE TABLE Servicedetail (
  Docno VARCHAR(50) NOT NULL, Item INT DEFAULT 0, Servicecode VARCHAR(50) DEFAULT '',
  Servicedes VARCHAR(255) DEFAULT '', Total DECIMAL(18,2) DEFAULT 0, Status VARCHAR(10) DEFAULT 'N',
  RefNo VARCHAR(50) DEFAULT '',
  KEY (Docno)
);

-- ---------------------------------------------------------------- stock
CREATE TABLE Car (
  Car_machineno VARCHAR(50) NOT NULL PRIMARY KEY, Car_code VARCHAR(50) DEFAULT '', Car_part VARCHAR(255) DEFAULT '',
  Car_brandcode VARCHAR(50) DEFAULT '', Car_brand VARCHAR(255) DEFAULT '', Car_model VARCHAR(255) DEFAULT '',
  Car_color VARCHAR(100) DEFAULT '', Car_modelyear INT DEFAULT 0, Car_tankno VARCHAR(100) DEFAULT '',
  Car_size DECIMAL(18,2) DEFAULT 0, Car_machinedetail VARCHAR(255) DEFAULT '', Car_gear VARCHAR(100) DEFAULT '',
  Car_drive VARCHAR(100) DEFAULT '', Car_oiltype VARCHAR(100) DEFAULT '', Car_oiluse VARCHAR(100) DEFAULT '',
  Car_fueltank VARCHAR(100) DEFAULT '', Car_break VARCHAR(100) DEFAULT '', Car_gasstatus VARCHAR(10) DEFAULT '',
  Car_regis DATE NULL, Car_regno VARCHAR(50) DEFAULT '', Car_province VARCHAR(100) DEFAULT '',
  Car_bookno VARCHAR(50) DEFAULT '', Car_expday VARCHAR(10) DEFAULT '', Car_expmonth VARCHAR(10) DEFAULT '',
  Car_insureday VARCHAR(10) DEFAULT '', Car_insuremonth VARCHAR(10) DEFAULT '', Car_status VARCHAR(10) DEFAULT '',
  Comments VARCHAR(1000) DEFAULT '', Refproduct VARCHAR(50) DEFAULT '', Arcardtype VARCHAR(10) DEFAULT '',
  Car_cost DECIMAL(18,2) DEFAULT 0, Other_cost DECIMAL(18,2) DEFAULT 0, Free_cost DECIMAL(18,2) DEFAULT 0,
  Broker DECIMAL(18,2) DEFAULT 0, Totalcost DECIMAL(18,2) DEFAULT 0, Totalprice DECIMAL(18,2) DEFAULT 0,
  Profit DECIMAL(18,2) DEFAULT 0, Car_stock VARCHAR(10) DEFAULT 'N',
  Car_locationcode VARCHAR(50) DEFAULT '', Car_locationdes VARCHAR(255) DEFAULT ''
);

CREATE TABLE Carpicture (
  Car_machineno VARCHAR(50) NOT NULL, Item INT DEFAULT 0, Picturedes VARCHAR(255) DEFAULT '',
  Picturepath VARCHAR(500) DEFAULT '', KEY (Car_machineno)
);

CREATE TABLE Caraccs (
  Car_machineno VARCHAR(50) NOT NULL, Accscode VARCHAR(50) DEFAULT '', Accsdes VARCHAR(255) DEFAULT '',
  AccsSN VARCHAR(100) DEFAULT '', Accscount VARCHAR(50) DEFAULT '', Accsquan DECIMAL(18,2) DEFAULT 0,
  Accsprice DECIMAL(18,2) DEFAULT 0, Accsamount DECIMAL(18,2) DEFAULT 0, KEY (Car_machineno)
);

-- Owner and the person who handed the car over.
CREATE TABLE CarOwn (
  Car_machineno VARCHAR(50) NOT NULL PRIMARY KEY, Personocc VARCHAR(50) DEFAULT '', Personoccname VARCHAR(255) DEFAULT '',
  Owntitle VARCHAR(50) DEFAULT '', Ownname VARCHAR(255) DEFAULT '', Ownaddr1 VARCHAR(255) DEFAULT '',
  Ownaddr2 VARCHAR(255) DEFAULT '', Owntel VARCHAR(100) DEFAULT '', Ownidcard VARCHAR(50) DEFAULT '',
  Ownicardexp VARCHAR(50) DEFAULT '', Givetitle VARCHAR(50) DEFAULT '', Givename VARCHAR(255) DEFAULT '',
  Giveaddr1 VARCHAR(255) DEFAULT '', Giveaddr2 VARCHAR(255) DEFAULT '', Givetel VARCHAR(100) DEFAULT '',
  Giveidcard VARCHAR(50) DEFAULT '', Giveidcardexp VARCHAR(50) DEFAULT ''
);

CREATE TABLE Electronic (
  Electronic_SN VARCHAR(50) NOT NULL PRIMARY KEY, Electronic_code VARCHAR(50) DEFAULT '',
  Electronic_part VARCHAR(255) DEFAULT '', Electronic_brandcode VARCHAR(50) DEFAULT '',
  Electronic_brand VARCHAR(255) DEFAULT '', Electronic_model VARCHAR(255) DEFAULT '',
  Electronic_color VARCHAR(100) DEFAULT '', Electronic_other VARCHAR(255) DEFAULT '',
  Electronic_price DECIMAL(18,2) DEFAULT 0, Electronic_stock VARCHAR(10) DEFAULT 'N',
  Refproduct VARCHAR(50) DEFAULT '', Arcardtype VARCHAR(10) DEFAULT '', Electronic_status VARCHAR(10) DEFAULT '',
  Electronic_cost DECIMAL(18,2) DEFAULT 0, Profit DECIMAL(18,2) DEFAULT 0,
  Electronic_locationcode VARCHAR(50) DEFAULT '', Electronic_locationdes VARCHAR(255) DEFAULT ''
);

CREATE TABLE Other (
  OtherID VARCHAR(50) NOT NULL PRIMARY KEY, Other_code VARCHAR(50) DEFAULT '', Other_part VARCHAR(255) DEFAULT '',
  Other_brandcode VARCHAR(50) DEFAULT '', Other_brand VARCHAR(255) DEFAULT '',
  Otherdes1 VARCHAR(255) DEFAULT '', Otherdes2 VARCHAR(255) DEFAULT '', Otherdes3 VARCHAR(255) DEFAULT '',
  Otherdes4 VARCHAR(255) DEFAULT '', Otherdes5 VARCHAR(255) DEFAULT '', Other_status VARCHAR(10) DEFAULT '',
  Refproduct VARCHAR(50) DEFAULT '', Arcardtype VARCHAR(10) DEFAULT '', Other_cost DECIMAL(18,2) DEFAULT 0,
  Other_price DECIMAL(18,2) DEFAULT 0, Profit DECIMAL(18,2) DEFAULT 0, Other_count VARCHAR(50) DEFAULT '',
  Other_stock VARCHAR(10) DEFAULT 'N', Other_locationcode VARCHAR(50) DEFAULT '', Other_locationdes VARCHAR(255) DEFAULT ''
);

CREATE TABLE Otherpicture (
  OtherID VARCHAR(50) NOT NULL, Item INT DEFAULT 0, Picturedes VARCHAR(255) DEFAULT '',
  Picturepath VARCHAR(500) DEFAULT '', KEY (OtherID)
);

CREATE TABLE Property (
  PropertyID VARCHAR(50) NOT NULL PRIMARY KEY, Property_code VARCHAR(50) DEFAULT '', Property_part VARCHAR(255) DEFAULT '',
  Property_no VARCHAR(50) DEFAULT '', Property_page VARCHAR(50) DEFAULT '', Property_zone VARCHAR(100) DEFAULT '',
  Property_province VARCHAR(100) DEFAULT '', Property_area VARCHAR(100) DEFAULT '', Property_day VARCHAR(50) DEFAULT '',
  Property_estprice DECIMAL(18,2) DEFAULT 0, Property_bank VARCHAR(255) DEFAULT '', Property_bankday VARCHAR(50) DEFAULT '',
  Bank_estprice DECIMAL(18,2) DEFAULT 0, Bank_estdes VARCHAR(255) DEFAULT '',
  Landdes1 VARCHAR(255) DEFAULT '', Landdes2 VARCHAR(255) DEFAULT '', Landdes3 VARCHAR(255) DEFAULT '',
  Landdes4 VARCHAR(255) DEFAULT '', Landdes5 VARCHAR(255) DEFAULT '', Landzone VARCHAR(50) DEFAULT '',
  Landdes VARCHAR(255) DEFAULT '', Owncode VARCHAR(50) DEFAULT '', Owntitle VARCHAR(50) DEFAULT '',
  Ownname VARCHAR(255) DEFAULT '', Ownaddr1 VARCHAR(255) DEFAULT '', Ownaddr2 VARCHAR(255) DEFAULT '',
  Owntel VARCHAR(100) DEFAULT '', Comments VARCHAR(1000) DEFAULT '', Refproduct VARCHAR(50) DEFAULT '',
  Arcardtype VARCHAR(10) DEFAULT '', Property_cost DECIMAL(18,2) DEFAULT 0, Property_price DECIMAL(18,2) DEFAULT 0,
  Property_pricedes VARCHAR(255) DEFAULT '', Profit DECIMAL(18,2) DEFAULT 0, Property_stock VARCHAR(10) DEFAULT 'N',
  Latitude VARCHAR(50) DEFAULT '', Longitude VARCHAR(50) DEFAULT ''
);

CREATE TABLE Propertypicture (
  PropertyID VARCHAR(50) NOT NULL, Item INT DEFAULT 0, Picturedes VARCHAR(255) DEFAULT '',
  Picturepath VARCHAR(500) DEFAULT '', KEY (PropertyID)
);

-- ---------------------------------------------------------------- vehicle registration books
-- Status I = book held here (received), O = handed out (opened), Dateline = due back.
CREATE TABLE Vehiclereg (
  Vehicle_machineno VARCHAR(50) NOT NULL PRIMARY KEY, Vehicle_code VARCHAR(50) DEFAULT '',
  Vehicle_part VARCHAR(255) DEFAULT '', Vehicle_brandcode VARCHAR(50) DEFAULT '', Vehicle_brand VARCHAR(255) DEFAULT '',
  Vehicle_model VARCHAR(255) DEFAULT '', Vehicle_color VARCHAR(100) DEFAULT '', Vehicle_modelyear INT DEFAULT 0,
  Vehicle_tankno VARCHAR(100) DEFAULT '', Vehicle_size DECIMAL(18,2) DEFAULT 0, Vehicle_machinedetail VARCHAR(255) DEFAULT '',
  Vehicle_gear VARCHAR(100) DEFAULT '', Vehicle_drive VARCHAR(100) DEFAULT '', Vehicle_oiltype VARCHAR(100) DEFAULT '',
  Vehicle_oiluse VARCHAR(100) DEFAULT '', Vehicle_fueltank VARCHAR(100) DEFAULT '', Vehicle_break VARCHAR(100) DEFAULT '',
  Vehicle_gasstatus VARCHAR(10) DEFAULT '', Vehicle_regis DATE NULL, Vehicle_regno VARCHAR(50) DEFAULT '',
  Vehicle_province VARCHAR(100) DEFAULT '', Vehicle_bookno VARCHAR(50) DEFAULT '', Vehicle_expday VARCHAR(10) DEFAULT '',
  Vehicle_expmonth VARCHAR(10) DEFAULT '', Vehicle_insureday VARCHAR(10) DEFAULT '', Vehicle_insuremonth VARCHAR(10) DEFAULT '',
  Vehicle_regdate DATE NULL, Vehicle_ownercode VARCHAR(50) DEFAULT '', Vehicle_ownertitle VARCHAR(50) DEFAULT '',
  Vehicle_ownername VARCHAR(255) DEFAULT '', Vehicle_ownerreg VARCHAR(50) DEFAULT '', Vehicle_birthday VARCHAR(50) DEFAULT '',
  Vehicle_nationality VARCHAR(100) DEFAULT '', Vehicle_addr1 VARCHAR(255) DEFAULT '', Vehicle_addr2 VARCHAR(255) DEFAULT '',
  Vehicle_tel VARCHAR(100) DEFAULT '', Vehicle_occupantcode VARCHAR(50) DEFAULT '', Vehicle_occupanttitle VARCHAR(50) DEFAULT '',
  Vehicle_occupant VARCHAR(255) DEFAULT '', Vehicle_occupantreg VARCHAR(50) DEFAULT '',
  Vehicle_occupantbirthday VARCHAR(50) DEFAULT '', Vehicle_occupantnationality VARCHAR(100) DEFAULT '',
  Vehicle_occupantaddr1 VARCHAR(255) DEFAULT '', Vehicle_occupantaddr2 VARCHAR(255) DEFAULT '',
  Vehicle_occupanttel VARCHAR(100) DEFAULT '', Refproduct VARCHAR(50) DEFAULT '', Refdays DATE NULL,
  ARCardtype VARCHAR(10) DEFAULT '', Locationcode VARCHAR(50) DEFAULT '', Locationdes VARCHAR(255) DEFAULT '',
  Dateline DATE NULL, Vehicle_status VARCHAR(10) DEFAULT '', Status VARCHAR(10) DEFAULT '',
  Refindoc VARCHAR(50) DEFAULT '', Refoutdoc VARCHAR(50) DEFAULT '', Comments VARCHAR(1000) DEFAULT '',
  Usercode VARCHAR(50) DEFAULT '', Username VARCHAR(255) DEFAULT '',
  KEY (Vehicle_regno)
);

-- Books received (Recv) and handed out (Open).
CREATE TABLE Recvhead (
  Docno VARCHAR(50) NOT NULL PRIMARY KEY, Days DATE NULL, Times VARCHAR(10) DEFAULT '',
  Reasoncode VARCHAR(50) DEFAULT '', Reasondes VARCHAR(255) DEFAULT '', Refdoc VARCHAR(100) DEFAULT '',
  Recvcode VARCHAR(50) DEFAULT '', Recvname VARCHAR(255) DEFAULT '', Totalall DECIMAL(18,2) DEFAULT 0,
  Comments VARCHAR(1000) DEFAULT '', Usercode VARCHAR(50) DEFAULT '', Username VARCHAR(255) DEFAULT ''
);

CREATE TABLE Recvdetail (
  Docno VARCHAR(50) NOT NULL, Item INT DEFAULT 0, Vehicle_regno VARCHAR(50) DEFAULT '',
  Vehicle_machineno VARCHAR(50) DEFAULT '', Vehicle_code VARCHAR(50) DEFAULT '', Vehicle_part VARCHAR(255) DEFAULT '',
  Vehicle_brandcode VARCHAR(50) DEFAULT '', Vehicle_brand VARCHAR(255) DEFAULT '', Vehicle_model VARCHAR(255) DEFAULT '',
  Refproduct VARCHAR(50) DEFAULT '', ARCardtype VARCHAR(10) DEFAULT '', Vehicle_ownername VARCHAR(255) DEFAULT '',
  Vehicle_ownerreg VARCHAR(50) DEFAULT '', Vehicle_occupant VARCHAR(255) DEFAULT '', Vehicle_occupantreg VARCHAR(50) DEFAULT '',
  Locationcode VARCHAR(50) DEFAULT '', Locationdes VARCHAR(255) DEFAULT '', Amount DECIMAL(18,2) DEFAULT 0,
  KEY (Docno), KEY (Vehicle_machineno)
);

CREATE TABLE Openhead (
  Docno VARCHAR(50) NOT NULL PRIMARY KEY, Days DATE NULL, Times VARCHAR(10) DEFAULT '',
  Reasoncode VARCHAR(50) DEFAULT '', Reasondes VARCHAR(255) DEFAULT '', Opentype VARCHAR(10) DEFAULT '',
  Opencode VARCHAR(50) DEFAULT '', Openname VARCHAR(255) DEFAULT '', Totalall DECIMAL(18,2) DEFAULT 0,
  Comments VARCHAR(1000) DEFAULT '', Usercode VARCHAR(50) DEFAULT '', Username VARCHAR(255) DEFAULT ''
);

CREATE TABLE Opendetail (
  Docno VARCHAR(50) NOT NULL, Item INT DEFAULT 0, Vehicle_regno VARCHAR(50) DEFAULT '',
  Vehicle_machineno VARCHAR(50) DEFAULT '', Vehicle_code VARCHAR(50) DEFAULT '', Vehicle_part VARCHAR(255) DEFAULT '',
  Vehicle_brandcode VARCHAR(50) DEFAULT '', Vehicle_brand VARCHAR(255) DEFAULT '', Vehicle_model VARCHAR(255) DEFAULT '',
  Refproduct VARCHAR(50) DEFAULT '', ARCardtype VARCHAR(10) DEFAULT '', Vehicle_ownername VARCHAR(255) DEFAULT '',
  Vehicle_ownerreg VARCHAR(50) DEFAULT '', Vehicle_occupant VARCHAR(255) DEFAULT '', Vehicle_occupantreg VARCHAR(50) DEFAULT '',
  Locationcode VARCHAR(50) DEFAULT '', Locationdes VARCHAR(255) DEFAULT '', Dateline DATE NULL,
  Closeacc VARCHAR(10) DEFAULT 'N', Amount DECIMAL(18,2) DEFAULT 0,
  KEY (Docno), KEY (Vehicle_machineno)
);

-- ---------------------------------------------------------------- views
-- A card view is one row per instalment line: the detail line with the columns of its contract head.
CREATE VIEW View_arcard AS
  SELECT d.*, h.Days, h.IDCard, h.Artitle, h.Arname, h.Artaxid, h.Arbranchcode, h.Artype, h.Cardstatus,
    h.Stgroup, h.Refproduct, h.Quan, h.Amount, h.Price, h.Down, h.Loan, h.Interestrate, h.Interesttype,
    h.Paymenttype, h.Payment, h.Interestcalc, h.Interesting, h.Total, h.Taxtype, h.Taxrate, h.Vat, h.Totalall,
    h.Loan_pay, h.Interres_pay, h.Vat_pay, h.Pay, h.Payround, h.Payday, h.Paytype, h.Paytypedes,
    h.Personcode, h.Personname, h.Zonecode, h.Zonedes, h.Salecode, h.Saledes, h.Comments, h.Finetype,
    h.Firstpayday, h.Taxcalctype
  FROM Arcarddetail d JOIN Arcardhead h ON h.Contractno = d.Contractno;

CREATE VIEW View_arcredit AS
  SELECT d.*, h.Days, h.IDCard, h.Artitle, h.Arname, h.Artaxid, h.Arbranchcode, h.Artype, h.Cardstatus,
    h.Stgroup, h.Refproduct, h.Quan, h.Amount, h.Price, h.Down, h.Loan, h.Interestrate, h.Payment,
    h.Taxtype, h.Taxrate, h.Taxcalctype, h.Interesting, h.Vat, h.Totalall, h.Lowpayment, h.Monthpayment,
    h.Payday, h.Firstpayday, h.Paytype, h.Paytypedes, h.Personcode, h.Personname, h.Zonecode, h.Zonedes,
    h.Salecode, h.Saledes, h.Comments, h.Finetype, h.Assetcode, h.Assetdes
  FROM Arcreditdetail d JOIN Arcredithead h ON h.Contractno = d.Contractno;

CREATE VIEW View_loancard AS
  SELECT d.*, h.Days, h.IDCard, h.Artitle, h.Arname, h.Cardstatus, h.Stgroup, h.Refproduct, h.Quan,
    h.Amount, h.Price, h.Down, h.Loan, h.Interestrate, h.Interesttype, h.Paytype, h.Paytypedes,
    h.Personcode, h.Personname, h.Zonecode, h.Zonedes, h.Salecode, h.Saledes, h.Comments,
    h.Personmoneycode, h.Personmoneyname
  FROM Loancarddetail d JOIN Loancardhead h ON h.Contractno = d.Contractno;

-- Bill and tax-invoice views: one row per detail (or payment) line with the columns of its head.
CREATE VIEW View_bill AS
  SELECT h.*, d.Paytype, d.Item, d.Itemend, d.Itemquan, d.Part, d.Paymoney, d.Loan_paymoney,
    d.Interres_paymoney, d.Vat_paymoney
  FROM Billhead h JOIN Billdetail d ON d.RefNo = h.RefNo;

CREATE VIEW View_billpay AS
  SELECT h.*, p.Itempay, p.Payby, p.Paypart, p.Accnumber, p.Accdays, p.Paybymoney
  FROM Billhead h JOIN Billpay p ON p.RefNo = h.RefNo;

CREATE VIEW View_billtax AS
  SELECT h.*, d.Paytype, d.Item, d.Itemend, d.Itemquan, d.Part, d.Paymoney, d.Loan_paymoney,
    d.Interres_paymoney, d.Vat_paymoney
  FROM Billtaxhead h JOIN Billtaxdetail d ON d.Docno = h.Docno;

CREATE VIEW View_deposit AS
  SELECT d.*, h.IDCard, h.Artitle, h.Arname, h.Araddr1, h.Araddr2, h.Artel, h.Payround, h.Cardtype
  FROM Depositdetail d JOIN Deposithead h ON h.Contractno = d.Contractno;

CREATE VIEW View_service AS
  SELECT h.*, d.Item, d.Servicecode, d.Servicedes, d.Total, d.Status, d.RefNo
  FROM Servicehead h JOIN Servicedetail d ON d.Docno = h.Docno;

-- Book movements: one row per book line with the head of its document.
CREATE VIEW View_recv AS
  SELECT h.*, d.Item, d.Vehicle_regno, d.Vehicle_machineno, d.Vehicle_code, d.Vehicle_part,
    d.Vehicle_brandcode, d.Vehicle_brand, d.Vehicle_model, d.Refproduct, d.ARCardtype, d.Vehicle_ownername,
    d.Vehicle_ownerreg, d.Vehicle_occupant, d.Vehicle_occupantreg, d.Locationcode, d.Locationdes, d.Amount
  FROM Recvhead h JOIN Recvdetail d ON d.Docno = h.Docno;

CREATE VIEW View_open AS
  SELECT h.*, d.Item, d.Vehicle_regno, d.Vehicle_machineno, d.Vehicle_code, d.Vehicle_part,
    d.Vehicle_brandcode, d.Vehicle_brand, d.Vehicle_model, d.Refproduct, d.ARCardtype, d.Vehicle_ownername,
    d.Vehicle_ownerreg, d.Vehicle_occupant, d.Vehicle_occupantreg, d.Locationcode, d.Locationdes, d.Dateline,
    d.Closeacc, d.Amount
  FROM Openhead h JOIN Opendetail d ON d.Docno = h.Docno;
