-- Schema and seed of the Dental Ordering Master (PostgreSQL).
CREATE TABLE dental_chart_type (
    pdc_code      varchar(10) PRIMARY KEY,
    pdc_desc      varchar(100) NOT NULL,
    pdc_imagename varchar(200)
);

-- A tooth marked on a chart type's picture: pdc_desc is its name, pdc_alias its number.
CREATE TABLE dental_tooth (
    pd_code    serial PRIMARY KEY,
    pdc_code   varchar(10) NOT NULL REFERENCES dental_chart_type,
    pdc_desc   varchar(200) NOT NULL,
    pdc_alias  varchar(50) NOT NULL,
    pdc_status char(1) NOT NULL,
    coordsmst  text,
    updated_by varchar(50)
);

-- An item (part) of a tooth.
CREATE TABLE dental_item (
    pd_slno    serial PRIMARY KEY,
    pd_code    integer NOT NULL REFERENCES dental_tooth,
    item       varchar(200) NOT NULL,
    itemalias  varchar(100) NOT NULL,
    status     char(1) NOT NULL,
    coords     text,
    updated_by varchar(50)
);

CREATE TABLE hospital_settings (
    webimagepath varchar(200) NOT NULL,
    ftpimagepath varchar(200) NOT NULL,
    ftpusername  varchar(50) NOT NULL,
    ftppassword  varchar(50) NOT NULL
);

INSERT INTO dental_chart_type VALUES ('AD', 'Adult', 'AdultChart.png'), ('CH', 'Child', 'ChildChart.png');

-- The site serves site/Images, which is also the FTP server's root (run.sh).
INSERT INTO hospital_settings VALUES ('../Images', 'ftp://127.0.0.1:2121', 'dental', 'dental');
