-- The tables the booking waiting list reads and updates (PostgreSQL).
CREATE TABLE IF NOT EXISTS PATIENT (
    PT_NO varchar(20) PRIMARY KEY,
    SAC_ALIAS varchar(10),
    PTC_PTNAME varchar(100) NOT NULL
);

CREATE TABLE IF NOT EXISTS DOCTOR (
    DO_CODE varchar(10) PRIMARY KEY,
    DOC_NAME varchar(100) NOT NULL
);

CREATE TABLE IF NOT EXISTS ROOMTYPE (
    RT_CODE varchar(10) PRIMARY KEY,
    RTC_DESC varchar(50) NOT NULL
);

-- A room booking: IPC_OCCUPBY P = patient, else bystander; IPC_PRIORITY H = high, else low; IPC_STATUS B = booked, C = cancelled.
CREATE TABLE IF NOT EXISTS IPADMISS (
    IP_NO varchar(20) NOT NULL,
    IP_SLNO integer NOT NULL,
    HO_CODE varchar(10) NOT NULL,
    PT_NO varchar(20) NOT NULL REFERENCES PATIENT,
    DO_CODE varchar(10) REFERENCES DOCTOR,
    RT_CODE varchar(10) REFERENCES ROOMTYPE,
    IPD_DATE date,
    IPD_BOOKED date NOT NULL DEFAULT CURRENT_DATE,
    IPD_BOOKEDFOR date NOT NULL,
    IPC_OCCUPBY char(1) NOT NULL DEFAULT 'P',
    IPC_PRIORITY char(1) NOT NULL DEFAULT 'L',
    IPC_STATUS char(1) NOT NULL DEFAULT 'B',
    PRIMARY KEY (IP_NO, IP_SLNO)
);
