-- The page's data: user groups, the dashboard charts with their defaults, and each group's own settings.
-- Safe to run again: it keeps what is stored.
CREATE TABLE IF NOT EXISTS USERGROUPS (
    UG_CODE VARCHAR(10) PRIMARY KEY,
    UG_NAME VARCHAR(100) NOT NULL
);

CREATE TABLE IF NOT EXISTS DASHBOARDCHARTS (
    DB_CODE INTEGER PRIMARY KEY,
    DBC_UNIQUEID VARCHAR(30) NOT NULL UNIQUE,
    DBC_DISPLAYNAME VARCHAR(100) NOT NULL,
    DBC_DASHBOARDNOTE VARCHAR(250) NOT NULL DEFAULT '',
    CHARTTYPE CHAR(2) NOT NULL,
    DIMENSION CHAR(2) NOT NULL,
    DISPLAYORDER INTEGER NOT NULL,
    ACTIVE BOOLEAN NOT NULL
);

CREATE TABLE IF NOT EXISTS USERGROUPDASHBOARD (
    UG_CODE VARCHAR(10) NOT NULL REFERENCES USERGROUPS,
    DB_CODE INTEGER NOT NULL REFERENCES DASHBOARDCHARTS,
    CHARTTYPE CHAR(2) NOT NULL,
    DIMENSION CHAR(2) NOT NULL,
    DISPLAYORDER INTEGER NOT NULL,
    ACTIVE BOOLEAN NOT NULL,
    PRIMARY KEY (UG_CODE, DB_CODE)
);

INSERT INTO USERGROUPS VALUES
    ('ADM', 'Administrator'), ('SUR', 'Surgeon'), ('ANA', 'Anaesthetist'), ('NUR', 'Theatre Nurse')
ON CONFLICT DO NOTHING;

INSERT INTO DASHBOARDCHARTS VALUES
    (1, 'THR_SURGERIES', 'Surgeries by Theatre', 'Surgeries done in each theatre today', 'CO', '2D', 1, TRUE),
    (2, 'THR_UTILISATION', 'Theatre Utilisation', 'Hours in use against hours booked', 'PI', '3D', 2, TRUE),
    (3, 'THR_CANCELLED', 'Cancelled Surgeries', 'Cancellations by reason', 'DO', '2D', 3, TRUE),
    (4, 'THR_SURGEONS', 'Surgeries by Surgeon', 'Surgeries done by each surgeon this month', 'CO', '3D', 4, FALSE),
    (5, 'THR_ANAESTHESIA', 'Anaesthesia Types', 'General, regional and local anaesthesia', 'PI', '2D', 5, TRUE)
ON CONFLICT DO NOTHING;
