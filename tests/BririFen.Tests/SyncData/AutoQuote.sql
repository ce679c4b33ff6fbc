-- AqQte.mdb
CREATE TABLE ovd (Est_no int NOT NULL, Job_no int, Job_status varchar(1), Est_total float, Date_in datetime, Date_out datetime,
  Owner varchar(50), Address1 varchar(50), Address2 varchar(50), Town varchar(30), State varchar(10), Post_code varchar(10),
  Phone_h varchar(20), Phone_w varchar(20), Fax varchar(20), Mobile varchar(20), Debtor varchar(50), Claim_no varchar(20),
  Vehicle varchar(30), Model varchar(30), Badge varchar(30), Year varchar(4), Transmission varchar(10), Rego varchar(10),
  Vin varchar(20), Color varchar(20), Est_by varchar(30), Est_assessor varchar(30), Part_ord_no int, Part_to_come int,
  LoanCarDesp varchar(30), Own_book bit, Est_ass_fg varchar(1));
INSERT INTO ovd VALUES (7101,7101,'O',605,'2024-05-06 08:00:00','2024-05-10 17:00:00','Ana Silva','1 Main St','','Geelong','VIC','3220',
  '0311','0322','','0400111222','Allied Insurance','CL-7101','Toyota','Corolla','Ascent','2019','Auto','AQ101','VIN7101','Red',
  'Sam','Lee Park',1,0,'Camry','0','Y');
INSERT INTO ovd (Est_no,Job_no,Job_status,Owner,Est_assessor) VALUES (7102,7102,'C','Closed Quote','Lee Park');
-- AQOvdEmail.mdb
CREATE TABLE EmailAdr (Est_no int, OwnerEmail varchar(50), Assessor1Email varchar(50));
INSERT INTO EmailAdr VALUES (7101,'ana@example.com','lee@example.com');
-- AQPAINT.mdb
CREATE TABLE Assessor (Assessor varchar(30), AssessorPhone varchar(20), AssessorCoPhone varchar(20));
INSERT INTO Assessor VALUES ('Lee Park','0499888777','0355555555');
-- AQNOTES.mdb
CREATE TABLE AqNotes (Est_no int, aDate datetime, aNotes text);
INSERT INTO AqNotes VALUES (7101,'2024-05-06 09:00:00','Parts ordered from dealer');
-- aqesttot.mdb
CREATE TABLE QteTotal (EstNo int, AAmt_RR float, AAmt_RI float, AAmt_RA float, AAmt_UF float, AAmt_RF float, AAmt_MEC float,
  AAmt_MIS float, AAmt_Sub float, AAmt_DC float, AAmt_Tax1 float, AAmt_Parts float);
INSERT INTO QteTotal VALUES (7101,100,40,10,0,200,0,0,0,0,550,150);
-- aqqtet.mdb
CREATE TABLE qtet (Est_no int, Supp_no int, Desp varchar(50), Adj_RR_amt float, Adj_RI_amt float, Adj_RA_amt float, Adj_UF_amt float,
  Adj_REF_amt float, Adj_MEC_amt float, Adj_MISC_amt float, Adj_SUBLET_amt float, Adj_DC_amt float, Adj_part_amt float);
-- AQMatLst.mdb
CREATE TABLE MatList (Est_no int, Supp_no int, Mat_amt float);
