-- The front desk's database: the tables the appointment page's SQL names, the hospital's
-- settings row and a small sample. PostgreSQL stands in for the Oracle database the page's
-- SQL is written for. Loading it again starts afresh.
DROP TABLE IF EXISTS APPOINTMENT, PATIENT, SALUTATION, DOCTOR, USERS, HOSPITAL_SETTINGS;

-- Oracle's TRUNC(date): the date part of a timestamp, which the page's conditions compare.
CREATE OR REPLACE FUNCTION TRUNC(value TIMESTAMP) RETURNS DATE
    AS $$ SELECT value::DATE $$ LANGUAGE SQL IMMUTABLE;

CREATE TABLE HOSPITAL_SETTINGS (
    HS_PTNO_PREFIX VARCHAR(10) NOT NULL,
    HS_PTNO_DIGITS INTEGER NOT NULL
);

CREATE TABLE SALUTATION (
    SA_CODE  VARCHAR(10) PRIMARY KEY,
    SA_ALIAS VARCHAR(20) NOT NULL
);

CREATE TABLE DOCTOR (
    DO_CODE        VARCHAR(10) PRIMARY KEY,
    DOC_NAME       VARCHAR(100) NOT NULL,
    DOC_DEPARTMENT VARCHAR(50),
    DOC_SPECIALITY VARCHAR(50)
);

CREATE TABLE USERS (
    USR_ID   VARCHAR(20) PRIMARY KEY,
    USC_NAME VARCHAR(100) NOT NULL
);

CREATE TABLE PATIENT (
    PT_NO             VARCHAR(20) PRIMARY KEY,
    SA_CODE           VARCHAR(10) NOT NULL REFERENCES SALUTATION,
    PTC_NAME          VARCHAR(100) NOT NULL,
    PTC_ADD1          VARCHAR(200),
    PTC_ADD2          VARCHAR(200),
    PTC_LOPHONE       VARCHAR(25),
    PTC_MOBILE        VARCHAR(25),
    PTC_ALERT_REMARKS VARCHAR(200)
);

-- An appointment keeps the name, mobile and address it was booked with.
CREATE TABLE APPOINTMENT (
    ADN_ID      SERIAL PRIMARY KEY,
    PT_NO       VARCHAR(20) NOT NULL REFERENCES PATIENT,
    DO_CODE     VARCHAR(10) NOT NULL REFERENCES DOCTOR,
    PTC_NAME    VARCHAR(100) NOT NULL,
    PTC_MOBILE  VARCHAR(25),
    PTC_ADD1    VARCHAR(200),
    PTD_DATE    TIMESTAMP NOT NULL,
    ADD_DATE    TIMESTAMP NOT NULL,
    ADN_TOKEN   INTEGER,
    ADC_CANCEL  CHAR(1) NOT NULL DEFAULT 'N',
    ADC_STANDBY CHAR(1) NOT NULL DEFAULT 'N',
    USR_ID      VARCHAR(20) REFERENCES USERS
);

INSERT INTO HOSPITAL_SETTINGS VALUES ('PT', 6);

INSERT INTO SALUTATION VALUES ('1', 'Mr.'), ('2', 'Mrs.'), ('3', 'Ms.'), ('4', 'Master');

INSERT INTO DOCTOR VALUES
    ('D01', 'Anita Rao', 'Medicine', 'Cardiology'),
    ('D02', 'Vikram Shah', 'Surgery', 'Orthopaedics'),
    ('D03', 'Meera Nair', 'Medicine', 'Paediatrics');

INSERT INTO USERS VALUES ('FD1', 'Front Desk One'), ('FD2', 'Front Desk Two');

INSERT INTO PATIENT VALUES
    ('PT000042', '1', 'John Mathew', '12 Park Street', 'Kochi', '0484111222', '9847000042', 'Diabetic'),
    ('PT000043', '2', 'Sara Thomas', '7 Lake Road', NULL, '0484333444', '9847000043', NULL),
    ('PT000044', '3', 'Priya Menon', '3 Hill View', 'Thrissur', '0487555666', '9847000044', 'Allergic to penicillin'),
    ('PT000045', '4', 'Arun Kumar', '22 Beach Lane', NULL, '0471777888', '9847000045', NULL),
    ('PT000046', '1', 'Rahul Das', '9 Temple Road', 'Kollam', '0474999000', '9847000046', NULL);

-- Dates relative to today: the page's default search is the last 7 days.
INSERT INTO APPOINTMENT (PT_NO, DO_CODE, PTC_NAME, PTC_MOBILE, PTC_ADD1, PTD_DATE, ADD_DATE, ADN_TOKEN, ADC_CANCEL, ADC_STANDBY, USR_ID) VALUES
    ('PT000042', 'D01', 'John Mathew', '9847000042', '12 Park Street', CURRENT_DATE - 6 + TIME '09:30', CURRENT_DATE - 8 + TIME '10:00', 1, 'N', 'N', 'FD1'),
    ('PT000043', 'D02', 'Sara Thomas', '9847000043', '7 Lake Road', CURRENT_DATE - 5 + TIME '10:00', CURRENT_DATE - 7 + TIME '11:15', 2, 'N', 'N', 'FD2'),
    ('PT000044', 'D03', 'Priya Menon', '9847000044', '3 Hill View', CURRENT_DATE - 4 + TIME '11:00', CURRENT_DATE - 6 + TIME '09:45', 3, 'Y', 'N', 'FD1'),
    ('PT000045', 'D01', 'Arun Kumar', '9847000045', '22 Beach Lane', CURRENT_DATE - 3 + TIME '09:00', CURRENT_DATE - 5 + TIME '16:20', 4, 'N', 'Y', 'FD1'),
    ('PT000046', 'D02', 'Rahul Das', '9847000046', '9 Temple Road', CURRENT_DATE - 3 + TIME '14:30', CURRENT_DATE - 5 + TIME '16:40', 5, 'N', 'N', 'FD2'),
    ('PT000042', 'D03', 'John Mathew', '9847000042', '12 Park Street', CURRENT_DATE - 2 + TIME '12:00', CURRENT_DATE - 5 + TIME '08:30', 6, 'N', 'N', 'FD2'),
    ('PT000043', 'D01', 'Sara Thomas', '9847000043', '7 Lake Road', CURRENT_DATE - 1 + TIME '10:30', CURRENT_DATE - 3 + TIME '12:10', 7, 'N', 'N', 'FD1'),
    ('PT000044', 'D02', 'Priya Menon', '9847000044', '3 Hill View', CURRENT_DATE - 1 + TIME '15:00', CURRENT_DATE - 3 + TIME '12:30', 8, 'N', 'N', 'FD1'),
    ('PT000045', 'D03', 'Arun Kumar', '9847000045', '22 Beach Lane', CURRENT_DATE + TIME '09:15', CURRENT_DATE - 2 + TIME '14:00', 9, 'N', 'N', 'FD2'),
    ('PT000046', 'D01', 'Rahul Das', '9847000046', '9 Temple Road', CURRENT_DATE + TIME '11:45', CURRENT_DATE - 1 + TIME '09:05', 10, 'N', 'N', 'FD1'),
    ('PT000042', 'D02', 'John Mathew', '9847000042', '12 Park Street', CURRENT_DATE + 1 + TIME '10:00', CURRENT_DATE + TIME '08:00', 11, 'N', 'N', 'FD1'),
    ('PT000043', 'D03', 'Sara Thomas', '9847000043', '7 Lake Road', CURRENT_DATE + 2 + TIME '13:00', CURRENT_DATE + TIME '08:20', 12, 'N', 'N', 'FD2'),
    ('PT000044', 'D01', 'Priya Menon', '9847000044', '3 Hill View', CURRENT_DATE + 3 + TIME '09:45', CURRENT_DATE + TIME '09:00', 13, 'N', 'N', 'FD2');
