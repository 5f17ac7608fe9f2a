-- Tables of the inpatient package billing screen, named after what the page reads.
-- Dates are stored as timestamps; the BLL hands them to the page as day-first text.

CREATE TABLE IF NOT EXISTS hospital (
    ho_code     varchar(10) PRIMARY KEY,
    ho_decimal  numeric(2,0) NOT NULL DEFAULT 2
);

-- Inpatient parameters of a hospital (room-rent rules and package mode).
CREATE TABLE IF NOT EXISTS ip_param (
    ho_code              varchar(10) PRIMARY KEY REFERENCES hospital,
    ipc_halfdayroomrent  char(1),
    ipn_gracehour        integer,
    ipc_packagemode      char(1),
    ipn_roomrentbasehr   integer NOT NULL DEFAULT 0
);

CREATE TABLE IF NOT EXISTS patient (
    ptc_ptno    varchar(20) PRIMARY KEY,
    ptc_salutn  varchar(10),
    ptc_ptname  varchar(100) NOT NULL,
    ptc_loadd1  varchar(100),
    ptc_loadd2  varchar(100),
    ptc_loadd3  varchar(100),
    ptc_loadd4  varchar(100),
    ptd_dob     date
);

-- Messages of the medical records desk that block a patient from billing.
CREATE TABLE IF NOT EXISTS mrd_patient_message (
    ptc_ptno  varchar(20) NOT NULL REFERENCES patient,
    descr     varchar(200)
);

CREATE TABLE IF NOT EXISTS doctor (
    doc_code  varchar(10) PRIMARY KEY,
    docname   varchar(100) NOT NULL
);

CREATE TABLE IF NOT EXISTS room_type (
    rt_code   varchar(10) PRIMARY KEY,
    rtc_desc  varchar(100) NOT NULL,
    rtn_rent  numeric(12,2) NOT NULL DEFAULT 0,
    rtc_calc  char(1) NOT NULL DEFAULT 'N'
);

CREATE TABLE IF NOT EXISTS bed (
    bd_code      varchar(10) PRIMARY KEY,
    bdc_no       varchar(20) NOT NULL,
    rt_code      varchar(10) NOT NULL REFERENCES room_type,
    bdc_halfday  char(1) NOT NULL DEFAULT 'N'
);

CREATE TABLE IF NOT EXISTS ip_admission (
    ipd_ipno           varchar(20) PRIMARY KEY,
    ptc_ptno           varchar(20) NOT NULL REFERENCES patient,
    ho_code            varchar(10) NOT NULL REFERENCES hospital,
    ipd_date           timestamp NOT NULL,
    bd_code            varchar(10) REFERENCES bed,
    doc_code           varchar(10) REFERENCES doctor,
    dmc_slno           varchar(20),
    pkc_status         char(1) NOT NULL DEFAULT 'Y',
    ins_slno           varchar(20),
    ipc_dischargetype  varchar(5) NOT NULL DEFAULT ''
);

CREATE TABLE IF NOT EXISTS ip_insurance (
    ins_slno          varchar(20) PRIMARY KEY,
    ipd_ipno          varchar(20) NOT NULL REFERENCES ip_admission,
    ip_coperbasedon   char(1),
    ip_copaymentper   numeric(5,2)
);

-- Room occupancies of a stay; an open one has no release date.
CREATE TABLE IF NOT EXISTS room_occupancy (
    rm_slno          serial PRIMARY KEY,
    ipd_ipno         varchar(20) NOT NULL REFERENCES ip_admission,
    bd_code          varchar(10) NOT NULL REFERENCES bed,
    rmc_rtcode       varchar(10) NOT NULL REFERENCES room_type,
    rmc_occupby      char(1) NOT NULL DEFAULT 'P',
    patienttype      varchar(20),
    rmd_occupdate    timestamp NOT NULL,
    rmd_relesedate   timestamp,
    rmc_relesetype   char(1),
    rmc_split        char(1) NOT NULL DEFAULT 'N',
    rmc_addrow       char(1),
    pk_code          varchar(20)
);

-- Rent categories of an occupancy (room, nursing ...) with their discount and tax.
CREATE TABLE IF NOT EXISTS room_rent_detail (
    rm_slno          integer NOT NULL REFERENCES room_occupancy,
    rpc_scheme       varchar(20) NOT NULL,
    rdn_amount       numeric(12,2) NOT NULL DEFAULT 0,
    rdn_discountper  numeric(5,2) NOT NULL DEFAULT 0,
    rmn_taxper       numeric(5,2) NOT NULL DEFAULT 0,
    rmn_taxsplitper  numeric(5,2) NOT NULL DEFAULT 0,
    rmc_taxonnet     char(1) NOT NULL DEFAULT 'N'
);

CREATE TABLE IF NOT EXISTS package_master (
    pk_code               varchar(20) PRIMARY KEY,
    pkc_desc              varchar(100) NOT NULL,
    pkn_amount            numeric(12,2) NOT NULL DEFAULT 0,
    pkn_duration          integer NOT NULL DEFAULT 0,
    pkc_includemedicine   char(1) NOT NULL DEFAULT 'Y',
    pkc_includeprocedure  char(1) NOT NULL DEFAULT 'Y'
);

-- What a package allows: pdc_type is ROM, VST, SUR, SVR, BIL or PHB; pd_code is the room type,
-- visit, surgery or item code.
CREATE TABLE IF NOT EXISTS package_detail (
    pk_code      varchar(20) NOT NULL REFERENCES package_master,
    pdc_type     varchar(3) NOT NULL,
    pd_code      varchar(20) NOT NULL,
    pdc_desc1    varchar(100),
    pdc_desc2    varchar(100),
    pdn_qty      integer,
    pdn_loose    integer,
    pdc_include  char(1) NOT NULL DEFAULT 'Y'
);

-- Packages applied to a stay, with what the package billing saved on them.
CREATE TABLE IF NOT EXISTS patient_package (
    ipd_ipno         varchar(20) NOT NULL REFERENCES ip_admission,
    pk_code          varchar(20) NOT NULL REFERENCES package_master,
    ppd_stdate       date NOT NULL,
    ppd_enddate      date NOT NULL,
    ppn_amount       numeric(12,2),
    ppn_billamount   numeric(12,2) NOT NULL DEFAULT 0,
    ppc_reason       varchar(200),
    PRIMARY KEY (ipd_ipno, pk_code)
);

-- Billed lines of a stay: SVR services, VST visits, BIL procedure bills, PHB pharmacy, SUR surgeries.
CREATE TABLE IF NOT EXISTS bill_line (
    billslno    serial PRIMARY KEY,
    ipd_ipno    varchar(20) NOT NULL REFERENCES ip_admission,
    transtype   varchar(3) NOT NULL,
    billno      varchar(20),
    billdate    date NOT NULL,
    billcnt     integer,
    itemcode    varchar(20),
    item        varchar(100),
    category    varchar(50),
    progroup    varchar(50),
    qty         integer NOT NULL DEFAULT 1,
    loose       integer,
    rate        numeric(12,2) NOT NULL DEFAULT 0,
    gross       numeric(12,2) NOT NULL DEFAULT 0,
    discount    numeric(12,2) NOT NULL DEFAULT 0,
    net         numeric(12,2) NOT NULL DEFAULT 0,
    visittype   varchar(50),
    doctor      varchar(100),
    surgery     varchar(100),
    sr_code     varchar(20),
    onadvice    varchar(100),
    batchno     varchar(20),
    doctype     varchar(10),
    itc_slno    varchar(20),
    itc_docno   varchar(20),
    phc_name    varchar(100),
    pk_code     varchar(20),
    pkc_status  char(1)
);
