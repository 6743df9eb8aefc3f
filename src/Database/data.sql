-- The rows a new install needs: the company profile and options, the fine rates, the running
-- document numbers, and one user (code 001, password 1234, the code and name Frm_main starts
-- with) allowed everything on every form that OpenPermission and CleckPermission of the forms ask for.
SET NAMES utf8mb4;

INSERT INTO Company (Companyname, CompanySname, Companybranchcode, Companyaddr1, Companyaddr2, Companytel,
  Companyfax, Companymail, Companyweb, Companytax, Companyreg, Settax, Taxrate, Runningdoc, Runningdigit,
  ClearText, Formcolor, Seekauto, Logclear, Dayadj, Finetype, Finetype1, Finetype2, Finetype3)
VALUES ('Prisarix & Solution Ltd.', 'NS', '00000', 'เลขที่ 12/3 หมู่ 1 ตำบล ตัวอย่าง',
  'อำเภอ เมือง จังหวัดตัวอย่าง 10000', '000-000000', '000-000001', 'info@prisarix.example',
  'http://www.prisarix.example', '0 00 0 00000 0', '0000000000000', '1', 7, 'Y', '5',
  'Y', '1', 'Y', 15, 0, '1', 0, 0, 0);

INSERT INTO Fineformula (Finetype1, Finetype2, Finetype3) VALUES (0, 0, 0);

INSERT INTO Docno (RefNodocref, RefNodocrun, Billtempdocref, Billtempdocrun, Billrecvdocref, Billrecvdocrun,
  Billtaxdocref, Billtaxdocrun, Servicedocref, Servicedocrun, Appointdocref, Appointdocrun,
  Depositdocref, Depositdocrun, Arcarddocref, Arcarddocrun, Loancarddocref, Loancarddocrun,
  Arcreditdocref, Arcreditdocrun, Opendocref, Opendocrun, Recvdocref, Recvdocrun)
VALUES ('RN', 0, 'BT', 0, 'BR', 0, 'TX', 0, 'SV', 0, 'AP', 0, 'DP', 0, 'AR', 0, 'LC', 0, 'CR', 0, 'OP', 0, 'RC', 0);

INSERT INTO Personcode (Personcode, Persontitle, Personname, Personpassword) VALUES ('001', '', 'Admin', '1234');

INSERT INTO Permission (Usercode, Formname, Canopen, Canadd, Canedit, Candelete, Canprint, Candesign) VALUES
  ('001', 'Frm_accessorycode', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_appoint', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_appointcode', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_arcard', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_arcredit', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_arhistory', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_assetcode', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_backup', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_bill', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_billtax', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_billtaxcalc', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_car', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_carbrand', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_cardtype', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_carpart', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_company', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_deposit', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_directmail', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_docno', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_electronic', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_electronicbrand', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_electronicpart', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_landzone', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_loancard', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_locationcode', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_login', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_open', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_other', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_otherbrand', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_otherpart', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_permission', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_personcode', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_printcontract', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_printwaring', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_programlog', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_promotioncode', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_property', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_propertypart', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_reasoncode', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_recv', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_reduce', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_repappoint', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_reparcard', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_reparcardremain', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_reparcredit', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_reparcreditremain', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_reparhistory', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_repbill', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_repbilltax', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_repcarstock', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_repdeposit', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_repelectronicstock', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_reploancard', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_repotherstock', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_reppropertystock', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_reprecvopen', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_repservice', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_repvehiclereg', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_service', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_servicecode', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_showanalysis', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_unregister', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'),
  ('001', 'Frm_vehiclereg', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y'), ('001', 'Frm_zonecode', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y');
