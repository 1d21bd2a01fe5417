-- The tables that the page's classes read and write.
DROP TABLE IF EXISTS bill_procedure, user_hospital, hospital, investigation_favourite, procedure, procedure_group, department, doctor CASCADE;

CREATE TABLE doctor (docode varchar(20) PRIMARY KEY, docname varchar(100) NOT NULL);
CREATE TABLE department (dept_code varchar(20) PRIMARY KEY, dept_name varchar(100) NOT NULL);
CREATE TABLE procedure_group (pg_code varchar(20) PRIMARY KEY, pg_name varchar(100) NOT NULL);

-- clinicalproccode: LAB, PROCEDURE, RADIOLOGY, TREATMENT, OTHERS or empty; pdc_cptdesc: the secondary description.
CREATE TABLE procedure (
    pd_code varchar(20) PRIMARY KEY,
    pdc_desc varchar(200) NOT NULL,
    pdc_cptdesc varchar(200),
    clinicalproccode varchar(20) NOT NULL DEFAULT '',
    pg_code varchar(20) REFERENCES procedure_group);

-- owner_type D: a doctor's favourite, P: a department's; consult_type O: OP, I: IP.
CREATE TABLE investigation_favourite (
    owner_type char(1) NOT NULL,
    owner_code varchar(20) NOT NULL,
    consult_type char(1) NOT NULL,
    pd_code varchar(20) NOT NULL REFERENCES procedure,
    dpc_favname varchar(50) NOT NULL DEFAULT '',
    clinicalproccode varchar(20) NOT NULL DEFAULT '',
    dr_rank integer NOT NULL DEFAULT 0,
    defaultval char(1) NOT NULL DEFAULT 'N',
    PRIMARY KEY (owner_type, owner_code, consult_type, pd_code));

CREATE TABLE hospital (mh_code varchar(20) PRIMARY KEY, mhc_desc varchar(100) NOT NULL);
CREATE TABLE user_hospital (user_code varchar(20) NOT NULL, mh_code varchar(20) NOT NULL REFERENCES hospital, PRIMARY KEY (user_code, mh_code));

-- One line a procedure billed under a doctor.
CREATE TABLE bill_procedure (
    id serial PRIMARY KEY,
    doc_code varchar(20) NOT NULL REFERENCES doctor,
    mh_code varchar(20) NOT NULL REFERENCES hospital,
    bill_date date NOT NULL,
    consult_type char(1) NOT NULL,
    pd_code varchar(20) NOT NULL REFERENCES procedure);
