-- Sample rows standing in for what the rest of the hospital system enters (loaded by `run.sh start`).
INSERT INTO Hospital (Hon_Decimal) VALUES (2);
INSERT INTO PostingDate (Pod_Date) VALUES ('2026-06-30');
INSERT INTO Customer VALUES ('INS01', 'Sunrise Health Insurance'), ('INS02', 'Lakeside Assurance TPA');
INSERT INTO Salutation VALUES ('MR', 'Mr'), ('MS', 'Ms');
INSERT INTO Patient VALUES ('P0001', 'MR', 'Ravi Kumar'), ('P0002', 'MS', 'Anita Nair'), ('P0003', 'MR', 'John Mathew');
INSERT INTO RejectionReason VALUES ('R01', 'Non-payable items'), ('R02', 'Tariff difference');

-- A cheque receipt with three bills, the last one locked.
INSERT INTO Receipt (Rc_No, Rcd_Date, Rcd_Entereddate, Cuc_Code, Rcc_Amount, Rcc_Chqddno, Rcc_Remarks)
VALUES ('100001', '2026-11-20', '2026-11-20', 'INS01', 26000, 'CHQ458812', 'Claim settlement Nov');
INSERT INTO ReceiptBill (Rcc_Slno, Rcn_Sl, Modules, ModuleSlno, Billno, Billdate, Ptc_Code, Rcn_Amount, Rcn_Extamt, Rcn_Disput, Rdn_Discount, Rcn_Pendamt, Rjc_Code)
SELECT Rcc_Slno, 1, 'IP', 501, 'IP/501', '2026-10-02', 'P0001', 12000, 0, 500, 250, 0, 'R01' FROM Receipt WHERE Rc_No = '100001' UNION ALL
SELECT Rcc_Slno, 2, 'OP', 733, 'OP/733', '2026-10-15', 'P0002', 4000, 500, 0, 0, 300, 'R02' FROM Receipt WHERE Rc_No = '100001' UNION ALL
SELECT Rcc_Slno, 3, 'IP', 502, 'IP/502', '2026-10-20', 'P0003', 9500, 0, 0, 0, 0, NULL FROM Receipt WHERE Rc_No = '100001';
INSERT INTO BillLock (Trc_Modules, Trc_Moduleslno) VALUES ('IP', 502);

-- A bank-transfer receipt whose bills add up to its amount (tallied).
INSERT INTO Receipt (Rc_No, Rcd_Date, Rcd_Entereddate, Cuc_Code, Rcc_Amount, Rcc_Neftrefno)
VALUES ('100002', '2026-12-01', '2026-12-01', 'INS02', 7500, 'NEFT20261201A7');
INSERT INTO ReceiptBill (Rcc_Slno, Rcn_Sl, Modules, ModuleSlno, Billno, Billdate, Ptc_Code, Rcn_Amount)
SELECT Rcc_Slno, 1, 'OP', 801, 'OP/801', '2026-11-10', 'P0001', 5000 FROM Receipt WHERE Rc_No = '100002' UNION ALL
SELECT Rcc_Slno, 2, 'OP', 802, 'OP/802', '2026-11-12', 'P0002', 2500 FROM Receipt WHERE Rc_No = '100002';
