-- pp2_ems.db
CREATE TABLE IF NOT EXISTS Jobs (EstNum nvarchar(25), JobNum nvarchar(25), Status varchar(1), PartsTotal float, MiscTotal float NOT NULL DEFAULT(0), JobTotal float,
  DateIn datetime, DateOut datetime, Customer varchar(50), Address1 varchar(50), Address2 varchar(50), City varchar(30), State varchar(10),
  PostCode varchar(10), PhoneHome varchar(20), PhoneWork varchar(20), Fax varchar(20), Mobile varchar(20), Email varchar(50), Insurer varchar(50),
  ClaimNum varchar(20), Vehicle varchar(30), Model varchar(30), Badge varchar(30), BuildYear varchar(4), Transmission varchar(10), Rego varchar(10),
  VIN varchar(20), Colour varchar(20), EstimatorName varchar(30), AssessorName varchar(30), AssessorMobile varchar(20), AssessorPhone varchar(20),
  AssessorEmail varchar(50), OriginEMS varchar(5), JobID int);
CREATE TABLE IF NOT EXISTS Notes (EstNum nvarchar(25), OriginEMS varchar(5), Created datetime, Details text, JobID int);
CREATE TABLE IF NOT EXISTS TaskValues (EstNum nvarchar(25), OriginEMS varchar(5), JobID int, TaskID int, TaskCode varchar(25), Amount float);
INSERT INTO Jobs (EstNum,JobNum,Status,PartsTotal,MiscTotal,JobTotal,DateIn,Customer,City,Mobile,Insurer,ClaimNum,Vehicle,Model,Rego,EstimatorName,AssessorName,OriginEMS)
  VALUES ('7401','7401','O',120,15,435,'2024-05-08 08:00:00','Eva Novak','Hamilton','0271','Allied Insurance','CL-7401','Subaru','Outback','EM401','Sam','Lee Park','ADX'),
  ('7402','7402','C',0,0,40,NULL,'Tom Reid','','','','','Kia','Rio','EM402','Sam','','CCC'),
  ('7403','7403','O',0,0,90,NULL,'Mo Ali','','','','','Audi','A3','EM403','Sam','','MIT');
INSERT INTO TaskValues (EstNum,OriginEMS,TaskCode,Amount) VALUES ('7401','ADX','RR',100),('7401','ADX','REF',200),('7402','CCC','MEC',40),('7403','MIT','REF',90);
