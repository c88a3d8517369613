-- Sample data for the README: one hospital, one store and issue 1 of three items.
INSERT INTO hospital (hospital_name, hospital_decimal) VALUES ('City Hospital', 2);
INSERT INTO store (psc_code, psc_desc) VALUES ('MS', 'Main Store');
INSERT INTO store_issue (sim_issue_no, sim_issue_date, sim_issued_by, psc_code) VALUES ('SI-0001', '2026-12-01', 'Store Keeper', 'MS');
INSERT INTO store_issue_item (sic_slno, it_code, itc_doctype, itc_docno, itc_slno, itc_alias, itc_desc, mcc_desc, itc_batchno, itd_expdate, sin_qty, itn_mrp) VALUES
    (1, 'IT001', 'GRN', 'GRN-101', 1, 'PCM500', 'PARACETAMOL 500MG TABLET', 'Tablet', 'B2401', '2028-06-30', 100, 1.5),
    (1, 'IT002', 'GRN', 'GRN-101', 2, 'AMX250', 'AMOXICILLIN 250MG CAPSULE', 'Capsule', 'B2402', '2027-12-31', 50, 12.25),
    (1, 'IT003', 'GRN', 'GRN-102', 1, 'NS500', 'SODIUM CHLORIDE 0.9% 500ML', 'Infusion', 'B2403', '2027-09-30', 20, 45);
