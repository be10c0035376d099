-- The tests' data. Users: U1 every right and technician LT1; U2 only the provisional mark and LT2; U3 no right, none.
INSERT INTO PATIENT VALUES ('P1', 'Mr', 'Test One', 'M', 45, 2, 10), ('P2', 'Ms', 'Test Two', 'F', 0, 0, 3);
INSERT INTO BILL VALUES ('T1', 'BN1', 'P1', 'Dr. Doc', 'I', 'H1'), ('T2', 'BN2', 'P2', 'Dr. Doc', 'O', 'H1'), ('T3', 'BN3', 'P1', 'Dr. Doc', NULL, 'H1'),
    ('T4', 'BN4', 'P1', 'Dr. Doc', 'O', 'H1'), ('T5', 'BN5', 'P2', 'Dr. Doc', 'O', 'H1'), ('T6', 'BN6', 'P2', 'Dr. Doc', 'O', 'H1'),
    ('T7', 'BN7', 'P2', 'Dr. Doc', 'O', 'H1');
INSERT INTO TEST VALUES ('DC', 'Differential Count', 120, 'HAEM'), ('HB', 'Haemoglobin', 60, 'HAEM');
-- T1 new; T2 entered, hidden and provisional; T3 entered and blocked, with no in/out-patient mark; T4 entered lines: 1 plain, 2 hidden, 3 blocked, 4 not entered;
-- T5 new, half its turnaround time past; T6 verified, past its turnaround time; T7 new, for the save.
INSERT INTO TESTRESULT (BMC_SLNO, BMC_CNT, PD_CODE, TSC_PDCODESUB, PDC_TESTREPTYPE, LB_CODE, SMC_SLNO, SMC_COLLECTEDON, TSC_WORKLISTNO,
        TSC_RESULTHIDE, TSC_CHECKED, TSC_PRINTED, TSC_ENTRYDONE) VALUES
    ('T1', '1', 'CBC', 'DC', 'D', 'L1', 'S1', datetime('now', '-10 minutes'), 'W1', 'N', 'N', 'N', 'N'),
    ('T2', '1', 'CBC', 'DC', 'D', 'L1', 'S2', datetime('now', '-10 minutes'), 'W2', 'Y', 'P', 'N', 'Y'),
    ('T3', '1', 'CBC', 'DC', 'D', 'L1', 'S3', datetime('now', '-10 minutes'), 'W3', 'N', 'N', 'B', 'Y'),
    ('T4', '1', 'CBC', 'DC', 'D', 'L1', 'S4', datetime('now', '-10 minutes'), 'W4', 'N', 'N', 'N', 'Y'),
    ('T4', '2', 'HB', 'HB', 'N', 'L1', 'S4', datetime('now', '-10 minutes'), 'W4', 'Y', 'N', 'N', 'Y'),
    ('T4', '3', 'HB', 'HB', 'N', 'L1', 'S4', datetime('now', '-10 minutes'), 'W4', 'N', 'N', 'B', 'Y'),
    ('T4', '4', 'HB', 'HB', 'N', 'L1', 'S4', datetime('now', '-10 minutes'), 'W4', 'N', 'N', 'N', 'N'),
    ('T5', '1', 'CBC', 'DC', 'D', 'L1', 'S5', datetime('now', '-60 minutes'), 'W5', 'N', 'N', 'N', 'N'),
    ('T6', '1', 'CBC', 'DC', 'D', 'L1', 'S6', datetime('now', '-121 minutes'), 'W6', 'N', 'Y', 'N', 'Y'),
    ('T7', '1', 'CBC', 'DC', 'D', 'L1', 'S7', datetime('now', '-10 minutes'), 'W7', 'N', 'N', 'N', 'N');
INSERT INTO DCRESULT (BMC_SLNO, BMC_CNT, PD_CODE, DCC_NEUTRO, DCC_LYMPH, DCC_OTHERS, RPC_DONE) VALUES
    ('T2', '1', 'CBC', '60', '30', 'Seen', 'LT2'), ('T6', '1', 'CBC', '50', '40', 'Done', 'LT1');
INSERT INTO LABTECHNICIAN VALUES ('LT1', 'Tech One'), ('LT2', 'Tech Two');
INSERT INTO USERLABTECH VALUES ('U1', 'LT1'), ('U2', 'LT2');
INSERT INTO LABPARAMETER VALUES ('H1', 'L1', 'Y', 'Y'), ('H1', 'L2', 'N', 'N');
INSERT INTO USERMENU VALUES ('H1', 'U1', 'LR', 'PROVI_RESULTMARK_INENTRY'), ('H1', 'U1', 'LR', 'ALLOW_LABTECH_CHANGE'),
    ('H1', 'U1', 'LR', 'ALLOW_TO_VIEW_HIDDEN_RESU'), ('H1', 'U2', 'LR', 'PROVI_RESULTMARK_INENTRY');
