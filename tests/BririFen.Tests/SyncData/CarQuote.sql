-- CQ4.db
CREATE TABLE tblJob (JobID int, QuoteNo int, StatusID int, Parts float, SubTotal float, DateBooked datetime, DateOut datetime,
  Name varchar(50), PhoneHome varchar(20), PhoneWork varchar(20), Fax varchar(20), Mobile varchar(20), Email varchar(50),
  ClaimNo varchar(20), Make varchar(30), Model varchar(30), Year varchar(4), Trans varchar(10), Rego varchar(10), Vin varchar(20),
  Colour varchar(20), LoanCar int, Authorised bit, OwnerID int, InsuranceID int, EstimatorID int, AssesorID int);
CREATE TABLE tblDebtors (debtor_id int, name varchar(50), address varchar(50), city varchar(30), state varchar(10), postCode varchar(10));
CREATE TABLE tblPeople (PeopleID int, FirstName varchar(30), LastName varchar(30), Mobile varchar(20), PhoneWork varchar(20), PhoneHome varchar(20), Email varchar(50));
CREATE TABLE tblJobComms (job_id int, comment_date datetime, comments text);
CREATE TABLE tblJobTotals (JobID int, Authorised bit, RR_Amount float, RA_Amount float, REF_Amount float, MECH_Amount float, MISC_Amount float, SUB_Amount float);
INSERT INTO tblDebtors VALUES (1,'Mia Chen','4 Bay Rd','Napier','HB','4110'),(2,'Coastal Insurance','','','','');
INSERT INTO tblPeople VALUES (1,'Raj','Patel','0211','','',''),(2,'Ola','Berg','0277','0600','','ola@example.com');
INSERT INTO tblJob VALUES (11,7201,4,150,900,'2024-05-07 08:00:00',NULL,'Mia Chen','','','','0219','mia@example.com','CL-7201','Honda','Jazz','2018','Auto','CQ201','VIN7201','Blue',2,1,1,2,1,2),
  (12,7202,9,0,0,NULL,NULL,'Old Quote','','','','','','','Ford','Focus','2010','','CQ202','','',0,0,1,2,1,2);
INSERT INTO tblJobComms VALUES (11,'2024-05-07 10:15:00','Waiting on insurer approval');
INSERT INTO tblJobTotals VALUES (11,1,110,60,250,0,0,0),(11,1,0,0,30,0,0,0);
