-- Stand-in for the data that the larger program's registration, billing, sample-collection and user-rights
-- modules put into these tables: a few patients and bills with a DC test (sub-test DC of the test CBC).
INSERT INTO PATIENT VALUES ('P1001', 'Mr', 'Arun Kumar', 'M', 45, 2, 10), ('P1002', 'Mrs', 'Lakshmi Devi', 'F', 38, 0, 0),
    ('P1003', 'Master', 'Rahul Nair', 'M', 0, 7, 12), ('P1004', 'Ms', 'Anita Joseph', 'F', 29, 0, 3);
INSERT INTO BILL VALUES ('B1', 'BL/24/0001', 'P1001', 'Dr. Suresh Menon', 'I', 'H1'), ('B2', 'BL/24/0002', 'P1002', 'Dr. Priya Raj', 'O', 'H1'),
    ('B3', 'BL/24/0003', 'P1003', 'Dr. Suresh Menon', 'O', 'H1'), ('B4', 'BL/24/0004', 'P1004', 'Dr. Priya Raj', 'I', 'H1');
INSERT INTO TEST VALUES ('CBC', 'Complete Blood Count', 240, 'HAEM'), ('DC', 'Differential Count', 120, 'HAEM'), ('HB', 'Haemoglobin', 60, 'HAEM');
-- B1: a DC test to enter, collected 20 minutes ago, and a haemoglobin already entered.
-- B2 (a VIP's): collected 70 minutes ago (yellow), its DC result hidden, and a blocked haemoglobin.
-- B3: verified, blocked from printing, past its turnaround time (red). B4: provisional, line 2 of the bill.
INSERT INTO TESTRESULT (BMC_SLNO, BMC_CNT, PD_CODE, TSC_PDCODESUB, PDC_TESTREPTYPE, LB_CODE, SMC_SLNO, SMC_COLLECTEDON, TSC_WORKLISTNO,
        TSC_RESULTHIDE, TSC_CHECKED, TSC_PRINTED, TSC_ENTRYDONE) VALUES
    ('B1', '1', 'CBC', 'DC', 'D', 'L1', 'S1001', datetime('now', '-20 minutes'), 'W11', 'N', 'N', 'N', 'N'),
    ('B1', '2', 'HB', 'HB', 'N', 'L1', 'S1001', datetime('now', '-20 minutes'), 'W11', 'N', 'N', 'N', 'Y'),
    ('B2', '1', 'CBC', 'DC', 'D', 'L1', 'S1002', datetime('now', '-70 minutes'), 'W12', 'Y', 'N', 'N', 'Y'),
    ('B2', '2', 'HB', 'HB', 'N', 'L1', 'S1002', datetime('now', '-70 minutes'), 'W12', 'N', 'N', 'B', 'Y'),
    ('B3', '1', 'CBC', 'DC', 'D', 'L1', 'S1003', datetime('now', '-300 minutes'), 'W13', 'N', 'Y', 'B', 'Y'),
    ('B4', '2', 'CBC', 'DC', 'D', 'L1', 'S1004', datetime('now', '-5 minutes'), 'W14', 'N', 'P', 'N', 'Y');
INSERT INTO DCRESULT (BMC_SLNO, BMC_CNT, PD_CODE, DCC_NEUTRO, DCC_LYMPH, DCC_EOSIN, DCC_MONO, DCC_BASO, DCC_BLAST, DCC_PMYELO,
        DCC_MYELO, DCC_MMYELO, DCC_STAB, DCC_OTHERS, RPC_DONE, USER_CODE, HO_CODE, OU_CODE) VALUES
    ('B2', '1', 'CBC', '60', '30', '4', '5', '1', '0', '0', '0', '0', '0', 'Normal', 'LT2', 'U1', 'H1', 'O1'),
    ('B3', '1', 'CBC', '55', '35', '3', '6', '1', '0', '0', '0', '0', '0', 'Verified', 'LT1', 'U1', 'H1', 'O1'),
    ('B4', '2', 'CBC', '70', '20', '2', '7', '1', '0', '0', '0', '0', '0', 'Repeat', 'LT1', 'U1', 'H1', 'O1');
INSERT INTO LABTECHNICIAN VALUES ('LT1', 'Meera S'), ('LT2', 'John Thomas'), ('LT3', 'Fathima K');
-- U1 and U2 have a default technician; U3 has none.
INSERT INTO USERLABTECH VALUES ('U1', 'LT1'), ('U2', 'LT2');
-- Lab L1 needs the worklist and sample collection; lab L2 neither.
INSERT INTO LABPARAMETER VALUES ('H1', 'L1', 'Y', 'Y'), ('H1', 'L2', 'N', 'N');
-- U1 holds every right of module LR in hospital H1; U2 only the provisional mark; U3 none.
INSERT INTO USERMENU VALUES ('H1', 'U1', 'LR', 'PROVI_RESULTMARK_INENTRY'), ('H1', 'U1', 'LR', 'ALLOW_LABTECH_CHANGE'),
    ('H1', 'U1', 'LR', 'ALLOW_TO_VIEW_HIDDEN_RESU'), ('H1', 'U2', 'LR', 'PROVI_RESULTMARK_INENTRY');
