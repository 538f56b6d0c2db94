-- An examination's spectacle request: P pending, B billed, D delivered.
CREATE TABLE IF NOT EXISTS emr_spectacle (
    eye_code integer PRIMARY KEY,
    ho_code varchar(20) NOT NULL,
    eye_date timestamp NOT NULL,
    vsc_slno varchar(30) NOT NULL,
    opn_key varchar(30) NOT NULL,
    pt_no varchar(30),
    pt_name varchar(100),
    pt_sex varchar(10),
    pt_age varchar(20),
    do_code varchar(20),
    doc_name varchar(100),
    eec_status varchar(1) NOT NULL DEFAULT 'P',
    eec_billremark varchar(100),
    eec_deliveredremark varchar(100),
    eec_billuscode varchar(20),
    eec_delivereduscode varchar(20),
    -- the spectacle prescription written at the examination: sphere, cylinder, axis and near addition of each eye
    re_sph numeric(5,2),
    re_cyl numeric(5,2),
    re_axis integer,
    re_add numeric(5,2),
    le_sph numeric(5,2),
    le_cyl numeric(5,2),
    le_axis integer,
    le_add numeric(5,2)
);
