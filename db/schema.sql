-- The tables behind the store issue marking page.
CREATE TABLE hospital (
    hospital_id serial PRIMARY KEY,
    hospital_name varchar(100) NOT NULL,
    hospital_decimal integer NOT NULL
);

CREATE TABLE store (
    psc_code varchar(10) PRIMARY KEY,
    psc_desc varchar(100) NOT NULL
);

-- An issue from a store to a department; sim_marked is 'Y' once the department marked it fully.
CREATE TABLE store_issue (
    sim_slno serial PRIMARY KEY,
    sim_issue_no varchar(20) NOT NULL,
    sim_issue_date date NOT NULL,
    sim_issued_by varchar(50),
    psc_code varchar(10) NOT NULL REFERENCES store,
    sim_marked char(1) NOT NULL DEFAULT 'N'
);

-- The items of an issue; sic_marked is 'Y' once the department marked the item received.
CREATE TABLE store_issue_item (
    sic_slno integer NOT NULL REFERENCES store_issue,
    it_code varchar(20) NOT NULL,
    itc_doctype varchar(10) NOT NULL,
    itc_docno varchar(20) NOT NULL,
    itc_slno integer NOT NULL,
    itc_alias varchar(20),
    itc_desc varchar(100) NOT NULL,
    mcc_desc varchar(50),
    itc_batchno varchar(20),
    itd_expdate date,
    sin_qty numeric(12, 2) NOT NULL,
    itn_mrp numeric(12, 4) NOT NULL,
    sic_marked char(1) NOT NULL DEFAULT 'N',
    PRIMARY KEY (sic_slno, it_code, itc_doctype, itc_docno, itc_slno)
);
