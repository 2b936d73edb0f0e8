-- The Dietary home's tables: just what its reads need.
CREATE TABLE hospital (
    hospitalname varchar(200) NOT NULL,
    hospitaladdress1 varchar(200),
    hospitaladdress2 varchar(200),
    hospitaladdress3 varchar(200),
    hospitaladdress4 varchar(200),
    centralhospital boolean NOT NULL DEFAULT false,
    userloginvalidityintervel integer NOT NULL DEFAULT 0
);

CREATE TABLE multihospital (
    mh_code varchar(20) PRIMARY KEY,
    multihospitalname varchar(200) NOT NULL,
    multiaddress1 varchar(200),
    multiaddress2 varchar(200),
    multiaddress3 varchar(200),
    multiaddress4 varchar(200)
);

CREATE TABLE module (
    modl_code varchar(10) PRIMARY KEY,
    modl_name varchar(100)
);

CREATE TABLE menugroup (
    menugroupid integer PRIMARY KEY,
    menugroup varchar(100) NOT NULL,
    grouporder integer NOT NULL DEFAULT 0
);

CREATE TABLE menu (
    menuid integer PRIMARY KEY,
    menuname varchar(100) NOT NULL,
    menuurl varchar(500) NOT NULL DEFAULT '',
    menugroupid integer NOT NULL,
    modl_code varchar(10) NOT NULL,
    menutype varchar(2) NOT NULL,
    menusubtype varchar(5) NOT NULL DEFAULT '',
    menuorder integer NOT NULL DEFAULT 0,
    reportcode integer,
    cmenu_uniqueid varchar(20),
    wmc_toolbutton varchar(1) NOT NULL DEFAULT 'N'
);

-- The menus that a user may use in a hospital.
CREATE TABLE usermenu (
    ho_code varchar(20) NOT NULL,
    user_code varchar(20) NOT NULL,
    menuid integer NOT NULL,
    PRIMARY KEY (ho_code, user_code, menuid)
);

-- Rights of a module that a user holds in a hospital (e.g. MD / MRDVF).
CREATE TABLE userright (
    ho_code varchar(20) NOT NULL,
    user_code varchar(20) NOT NULL,
    modl_code varchar(10) NOT NULL,
    right_code varchar(20) NOT NULL,
    PRIMARY KEY (ho_code, user_code, modl_code, right_code)
);

CREATE TABLE speciality (
    sp_code varchar(20) PRIMARY KEY,
    sp_name varchar(100) NOT NULL
);

CREATE TABLE doctor (
    docode varchar(20) PRIMARY KEY,
    salutation varchar(20),
    docname varchar(100) NOT NULL,
    docqualification varchar(100),
    docmobile varchar(30),
    sp_code varchar(20)
);

-- Doctors marked for a user in a hospital: useropip 'O', 'I', or NULL for both.
CREATE TABLE userdoctor (
    user_code varchar(20) NOT NULL,
    ho_code varchar(20) NOT NULL,
    do_code varchar(20) NOT NULL,
    useropip varchar(1),
    PRIMARY KEY (user_code, ho_code, do_code)
);

CREATE TABLE doctorsettings (
    do_code varchar(20) PRIMARY KEY,
    nslistselect boolean NOT NULL DEFAULT false
);

CREATE TABLE outlet (
    ou_code varchar(20) PRIMARY KEY,
    ouc_desc varchar(100) NOT NULL,
    ou_type varchar(1) NOT NULL,
    modl_code varchar(10) NOT NULL,
    ou_sortorder integer NOT NULL DEFAULT 0
);

CREATE TABLE nursestation (
    ns_code varchar(20) PRIMARY KEY,
    nsc_desc varchar(100),
    ou_code varchar(20) NOT NULL
);

CREATE TABLE doctornursestation (
    do_code varchar(20) NOT NULL,
    ns_code varchar(20) NOT NULL,
    PRIMARY KEY (do_code, ns_code)
);

CREATE TABLE dietaryparameter (
    dpc_dietarylink_pastry varchar(1)
);
