-- Tables of the Bill Cancel Details page (MariaDB).
CREATE TABLE Hospital (
  Hon_Decimal INT
);

CREATE TABLE Customer (
  Cuc_Code VARCHAR(10) PRIMARY KEY,
  Cuc_Name VARCHAR(100) NOT NULL
);

CREATE TABLE Salutation (
  Sac_Code VARCHAR(5) PRIMARY KEY,
  Sac_Alias VARCHAR(10) NOT NULL
);

CREATE TABLE Patient (
  Ptc_Code VARCHAR(12) PRIMARY KEY,
  Sac_Code VARCHAR(5) REFERENCES Salutation (Sac_Code),
  Ptc_Ptname VARCHAR(100) NOT NULL
);

CREATE TABLE RejectionReason (
  Rjc_Code VARCHAR(5) PRIMARY KEY,
  Rjc_Reason VARCHAR(100) NOT NULL
);

-- An insurer's receipt (cheque/DD or bank transfer).
CREATE TABLE Receipt (
  Rcc_Slno INT AUTO_INCREMENT PRIMARY KEY,
  Rc_No VARCHAR(6) NOT NULL UNIQUE,
  Rcd_Date DATE NOT NULL,
  Rcd_Entereddate DATE NOT NULL,
  Cuc_Code VARCHAR(10) NOT NULL REFERENCES Customer (Cuc_Code),
  Rcc_Amount DECIMAL(14,3) NOT NULL,
  Rcc_Chqddno VARCHAR(30),
  Rcc_Neftrefno VARCHAR(30),
  Rcc_Remarks VARCHAR(250),
  Rcc_Finish CHAR(1),
  Rcc_Finremarks VARCHAR(250),
  Rcd_Finaldate DATE,
  Rcc_Finuser VARCHAR(20)
);

-- The bill lines a receipt settles; a bill is Modules + ModuleSlno.
CREATE TABLE ReceiptBill (
  Rcc_Slno INT NOT NULL REFERENCES Receipt (Rcc_Slno),
  Rcn_Sl INT NOT NULL,
  Modules VARCHAR(5) NOT NULL,
  ModuleSlno INT NOT NULL,
  Billno VARCHAR(20) NOT NULL,
  Billdate DATE NOT NULL,
  Ptc_Code VARCHAR(12) REFERENCES Patient (Ptc_Code),
  Rcn_Amount DECIMAL(14,3) NOT NULL DEFAULT 0,
  Rcn_Extamt DECIMAL(14,3) NOT NULL DEFAULT 0,
  Rcn_Disput DECIMAL(14,3) NOT NULL DEFAULT 0,
  Rdn_Discount DECIMAL(14,3) NOT NULL DEFAULT 0,
  Rcn_Pendamt DECIMAL(14,3) NOT NULL DEFAULT 0,
  Rjc_Code VARCHAR(5) REFERENCES RejectionReason (Rjc_Code),
  Rcn_Cancel CHAR(1) NOT NULL DEFAULT 'N',
  Rcn_Cancelreason VARCHAR(100),
  PRIMARY KEY (Rcc_Slno, Rcn_Sl)
);

-- A bill open for editing elsewhere.
CREATE TABLE BillLock (
  Trc_Pkslno INT AUTO_INCREMENT PRIMARY KEY,
  Trc_Modules VARCHAR(5) NOT NULL,
  Trc_Moduleslno INT NOT NULL
);

-- Dates up to which credit bills were posted into FA.
CREATE TABLE PostingDate (
  Pod_Date DATE NOT NULL
);
