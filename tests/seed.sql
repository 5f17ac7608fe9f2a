-- The tests' rows: hospital H01 with patient P1001 admitted six days ago under package PK1, and
-- patients for each check of the search. Dates are counted from today.
TRUNCATE hospital, ip_param, patient, mrd_patient_message, doctor, room_type, bed, ip_admission, ip_insurance,
    room_occupancy, room_rent_detail, package_master, package_detail, patient_package, bill_line RESTART IDENTITY CASCADE;

INSERT INTO hospital VALUES ('H01', 3);
INSERT INTO ip_param VALUES ('H01', 'Y', 2, 'O', 0);
INSERT INTO doctor VALUES ('D01', 'Dr Rao');
INSERT INTO room_type VALUES ('GEN', 'General Ward', 1000, 'N'), ('PVT', 'Private Room', 3000, 'N');
INSERT INTO bed VALUES ('B01', 'G-101', 'GEN', 'N'), ('B02', 'P-201', 'PVT', 'N');
INSERT INTO patient VALUES
    ('P1001', 'Mr', 'ANIL KUMAR', '12 Lake Road', 'Ward 4', 'Pune', 'MH', current_date - interval '40 years'),
    ('P1002', 'Ms', 'BINA SHAH', '', '', '', '', NULL),
    ('P1003', 'Mr', 'CHETAN DAS', '', '', '', '', NULL),
    ('P1004', 'Mrs', 'DIVYA RAO', '', '', '', '', NULL),
    ('P1005', 'Mr', 'EKNATH PAI', '', '', '', '', NULL);
INSERT INTO mrd_patient_message VALUES ('P1002', 'Records pending with Dr O''Brien'), ('P1001', '');
INSERT INTO ip_admission VALUES
    ('IP1', 'P1001', 'H01', current_date - 6 + time '10:00', 'B02', 'D01', NULL, 'Y', 'INS1', ''),
    ('IP3', 'P1003', 'H01', current_date - 3 + time '10:00', 'B01', 'D01', NULL, 'N', NULL, ''),
    ('IP4', 'P1004', 'H01', current_date - 3 + time '10:00', 'B01', 'D01', 'DM9', 'Y', NULL, '');
INSERT INTO ip_insurance VALUES ('INS1', 'IP1', 'G', 20);

-- Four days in the general ward (the package allows three), then two in a private room, still open.
INSERT INTO room_occupancy (ipd_ipno, bd_code, rmc_rtcode, rmc_occupby, patienttype, rmd_occupdate, rmd_relesedate, rmc_relesetype) VALUES
    ('IP1', 'B01', 'GEN', 'P', 'General', current_date - 6 + time '10:00', current_date - 2 + time '09:00', 'T'),
    ('IP1', 'B02', 'PVT', 'P', 'General', current_date - 2 + time '09:00', NULL, NULL);
INSERT INTO room_rent_detail VALUES (1, 'ROOM', 1000, 10, 0, 0, 'N');

INSERT INTO package_master VALUES ('PK1', 'Knee Replacement', 50000, 5, 'Y', 'Y'), ('PK2', 'Cataract', 20000, 2, 'Y', 'Y');
INSERT INTO package_detail VALUES
    ('PK1', 'ROM', 'GEN', 'General Ward', 'Ward', 3, NULL, 'Y'),
    ('PK1', 'VST', 'V01', 'Consultation', NULL, 2, NULL, 'Y'),
    ('PK1', 'SUR', 'S01', 'Knee Replacement Surgery', NULL, 1, NULL, 'Y'),
    ('PK1', 'SVR', 'SV1', 'X-Ray Knee', NULL, 2, NULL, 'Y'),
    ('PK1', 'BIL', 'PR1', 'Dressing', NULL, 1, NULL, 'Y'),
    ('PK1', 'PHB', 'M01', 'Paracetamol 500', NULL, 10, 0, 'Y');
INSERT INTO patient_package VALUES ('IP1', 'PK1', current_date - 6, current_date - 1, NULL, 0, NULL);

INSERT INTO bill_line (ipd_ipno, transtype, billno, billdate, billcnt, itemcode, item, category, progroup, qty, rate, gross, discount, net,
                       visittype, doctor, surgery, sr_code, pk_code, pkc_status) VALUES
    ('IP1', 'SVR', 'SB1', current_date - 5, 1, 'SV1', 'X-Ray Knee', 'Radiology', 'Imaging', 1, 400, 400, 0, 400, NULL, NULL, NULL, NULL, NULL, NULL),
    ('IP1', 'SVR', 'SB2', current_date - 4, 1, 'SV1', 'X-Ray Knee', 'Radiology', 'Imaging', 2, 400, 800, 0, 800, NULL, NULL, NULL, NULL, NULL, NULL),
    ('IP1', 'SVR', 'SB3', current_date, 1, 'SV1', 'X-Ray Knee', 'Radiology', 'Imaging', 1, 400, 400, 0, 400, NULL, NULL, NULL, NULL, NULL, NULL),
    ('IP1', 'SVR', 'SB4', current_date - 4, 1, 'SV2', 'Blood Count', 'Laboratory', 'Pathology', 1, 150, 150, 0, 150, NULL, NULL, NULL, NULL, NULL, NULL),
    ('IP1', 'SVR', 'SB5', current_date - 4, 1, 'SV3', 'Eye Test', 'Ophthalmology', 'Eye', 1, 200, 200, 0, 200, NULL, NULL, NULL, NULL, 'PK2', 'Y'),
    ('IP1', 'VST', 'VB1', current_date - 5, 1, 'V01', NULL, NULL, NULL, 1, 500, 500, 0, 500, 'Consultation', 'Dr Rao', NULL, NULL, NULL, NULL),
    ('IP1', 'VST', 'VB2', current_date - 4, 1, 'V01', NULL, NULL, NULL, 1, 500, 500, 0, 500, 'Consultation', 'Dr Rao', NULL, NULL, NULL, NULL),
    ('IP1', 'VST', 'VB3', current_date - 3, 1, 'V01', NULL, NULL, NULL, 1, 500, 500, 0, 500, 'Consultation', 'Dr Rao', NULL, NULL, NULL, NULL),
    ('IP1', 'BIL', 'PB1', current_date - 5, 1, 'PR1', 'Dressing', 'Procedure', 'Nursing', 1, 300, 300, 0, 300, NULL, NULL, NULL, NULL, NULL, NULL),
    ('IP1', 'BIL', 'PB2', current_date - 4, 2, 'PR2', 'Suturing', 'Procedure', 'Nursing', 1, 600, 600, 0, 600, NULL, NULL, NULL, NULL, NULL, NULL),
    ('IP1', 'SUR', 'OT1', current_date - 5, 1, NULL, NULL, NULL, NULL, 1, 30000, 30000, 1000, 29000, NULL, NULL, 'Knee Replacement Surgery', 'S01', NULL, NULL);
INSERT INTO bill_line (ipd_ipno, transtype, billno, billdate, billcnt, itemcode, item, category, qty, loose, rate, gross, discount, net,
                       onadvice, batchno, doctype, itc_slno, itc_docno, phc_name) VALUES
    ('IP1', 'PHB', 'RX1', current_date - 5, 1, 'M01', 'Paracetamol 500', 'Tablet', 6, 0, 2, 12, 0, 12, 'Dr Rao', 'BT1', 'IS', '1', 'D1', 'Main Pharmacy'),
    ('IP1', 'PHB', 'RX2', current_date - 4, 1, 'M01', 'Paracetamol 500', 'Tablet', 6, 0, 2, 12, 0, 12, 'Dr Rao', 'BT1', 'IS', '2', 'D2', 'Main Pharmacy'),
    ('IP1', 'PHB', 'RX4', current_date - 3, 1, 'M01', 'Paracetamol 500', 'Tablet', 6, 0, 2, 12, 0, 12, 'Dr Rao', 'BT1', 'IS', '4', 'D4', 'Main Pharmacy'),
    ('IP1', 'PHB', 'RX3', current_date - 4, 1, 'M02', 'Ibuprofen 400', 'Tablet', 4, 0, 5, 20, 0, 20, 'Dr Rao', 'BT2', 'IS', '3', 'D3', 'Main Pharmacy');
