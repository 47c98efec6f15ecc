-- The portal's tables that the Doctor Profile page reads and writes.
CREATE TABLE multi_hospital (
    mh_code           varchar(20)  PRIMARY KEY,
    multihospitalname varchar(100) NOT NULL,
    active            char(1)      NOT NULL DEFAULT 'Y'
);

-- The portal's own hospital, one of the group's.
CREATE TABLE hospital (
    hospitalcode varchar(20) PRIMARY KEY REFERENCES multi_hospital (mh_code)
);

CREATE TABLE doctor (
    docode        varchar(20)  PRIMARY KEY,
    docname       varchar(100) NOT NULL,
    mh_code       varchar(20)  NOT NULL REFERENCES multi_hospital (mh_code),
    active        char(1)      NOT NULL DEFAULT 'Y',
    doc_profile   varchar(4000),
    doc_imagepath varchar(200)
);

CREATE TABLE app_settings (
    setting_key   varchar(50)  PRIMARY KEY,
    setting_value varchar(500) NOT NULL
);

-- Where the FTP server that keeps the portal's images is, and its account.
CREATE TABLE hospital_settings (
    ftp_image_path varchar(200) NOT NULL,
    ftp_user_name  varchar(50)  NOT NULL,
    ftp_password   varchar(50)  NOT NULL
);

-- The address where an application's FTP folder is served over HTTP.
CREATE TABLE image_path (
    mh_code    varchar(20)  PRIMARY KEY,
    image_path varchar(200) NOT NULL
);
