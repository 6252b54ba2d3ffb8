-- ZALRINIX One: SQLite schema.
-- One file per database: C:\TYRDB\zalrinix.db, zalrinixPractice.db, zalrinixSample.db, zalrinixReins.db
-- (src/Frm1Login.vb:79-102); all four use this schema plus db/seed.sql.
--
-- Every table and column named by the SQL strings in src/*.vb (all of it is in src/*DB.vb,
-- src/commonHelper.vb and src/DataAccess.vb), including columns that are read but never written.
--
-- Conventions the code relies on:
--   * ID INTEGER PRIMARY KEY AUTOINCREMENT: a new row is found again with ORDER BY ID DESC.
--   * Dates are TEXT 'yyyy-MM-dd' (dateEntered / lastModifiedDate 'yyyy-MM-dd HH:mm:ss');
--     '1900-01-01' means "no date". Declared TEXT (not DATE/DATETIME) so System.Data.SQLite
--     hands the code the string it wrote.
--   * Flags hold 0/1 and are declared BOOLEAN (NUMERIC affinity, so the stored value stays the
--     integer 0/1 and `WHERE flag = 1` works). System.Data.SQLite maps a BOOLEAN column to
--     System.Boolean; with INTEGER it would hand back Int64, and the many `If row("active") = True`
--     tests in the forms would always be False (VB converts True to -1 for that comparison).
--   * Money (amount, fee, feeReceived, amountPaid) is NUMERIC, read back as System.Decimal like
--     the class fields; weight/latitude/longitude are REAL; images/documents BLOB.
--   * No DEFAULTs except where a column is never written by the program and read unguarded
--     into a typed value (rescue_Table.fax; artifacts_Table.sequenceNo for rows written before it was).
--   * No foreign keys: the code deletes parents before/without children.
-- Table and column names are case-insensitive in SQLite; the spelling used most often is kept.

-- acquisitionWays_Table  (SQL in: acquisitionWaysDB.vb)
CREATE TABLE acquisitionWays_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    acquisitionWay               TEXT
);

-- animalBehaviors_Table  (SQL in: animalsDB.vb, behaviorDB.vb, singleAnimalBehaviorsDB.vb)
CREATE TABLE animalBehaviors_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    animalID                     INTEGER,
    behaviorID                   INTEGER,
    animalName                   TEXT,
    behavior                     TEXT,
    yesOrNo                      TEXT,
    notes                        TEXT
);

-- animalHealth_Table  (SQL in: adHocsDB.vb, animalsDB.vb, healthDB.vb)
CREATE TABLE animalHealth_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    sortOrder                    INTEGER,
    SOAPRecordID                 INTEGER,
    animalID                     INTEGER,
    animalName                   TEXT,
    kind                         TEXT,
    type                         TEXT,
    weight                       REAL,
    vaccine                      TEXT,
    lstboxText                   TEXT,
    reminder                     BOOLEAN,
    recordIDForReminder          INTEGER,
    status                       TEXT,
    actionDate                   TEXT,
    dueDate                      TEXT,
    subjective                   TEXT,
    objective                    TEXT,
    assessment                   TEXT,
    soapPlan                     TEXT,
    vaccineManufacturer          TEXT,
    vaccineSerialNumber          TEXT,
    vaccineExpirationDate        TEXT,
    tagNumber                    TEXT,
    administeredLocation         TEXT,
    administeredDepth            TEXT,
    veterinarian                 TEXT,
    clinic                       TEXT,
    administeredBy               TEXT,
    results                      TEXT,
    microchipNumber              TEXT,
    notes                        TEXT
);

-- animalMilestones_Table  (SQL in: adHocsDB.vb, animalMilestoneDB.vb, animalsDB.vb, mailingListDB.vb, reportsDB.vb)
CREATE TABLE animalMilestones_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    milestoneDate                TEXT,
    actualBirthDate              BOOLEAN,
    personID                     INTEGER,
    animalID                     INTEGER,
    milestoneType                TEXT,
    animal                       TEXT,
    animalName                   TEXT,
    howAcquired                  TEXT,
    otherRescue                  TEXT,
    otherRescueIDNo              TEXT,
    fee                          NUMERIC,
    amount                       NUMERIC,
    whereFound                   TEXT,
    latitude                     REAL,
    longitude                    REAL,
    strandDate                   TEXT,
    problem                      TEXT,
    notes                        TEXT
);

-- animalNames_Table  (SQL in: animalsDB.vb)
--   ID is not named by any SQL string for this table; added as a key.
CREATE TABLE animalNames_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    gender                       TEXT,
    name                         TEXT
);

-- animals_Table  (SQL in: adHocsDB.vb, animalMilestoneDB.vb, animalsDB.vb, healthDB.vb, medsDB.vb, peopleDB.vb, petfinderDB.vb, reportsDB.vb, rescueGroupsDB.vb)
CREATE TABLE animals_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    animalID                     INTEGER,
    animal                       TEXT,
    litter                       BOOLEAN,
    litterName                   TEXT,
    animalName                   TEXT,
    location                     TEXT,
    breed                        TEXT,
    color                        TEXT,
    otherIDNo                    TEXT,
    gender                       TEXT,
    spayedOrNeutered             BOOLEAN,
    description                  TEXT,
    available                    BOOLEAN,
    lastMilestone                TEXT,
    lastMilestoneDate            TEXT,
    dateOfBirth                  TEXT,
    flag                         BOOLEAN,
    flagReason                   TEXT,
    personID                     INTEGER
);

-- animalSpecies_Table  (SQL in: animalSpeciesDB.vb)
CREATE TABLE animalSpecies_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    animalType                   TEXT,
    specie                       TEXT
);

-- animalTypes_Table  (SQL in: animalTypesDB.vb, animalsDB.vb)
CREATE TABLE animalTypes_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    animalType                   TEXT
);

-- artifacts_Table  (SQL in: animalsDB.vb, artifactsDB.vb, peopleDB.vb)
CREATE TABLE artifacts_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    lastModifiedDate             TEXT,
    lastModifiedBy               TEXT,
    source                       TEXT,
    artifactEntity               TEXT,
    fileName                     TEXT,
    fileExtension                TEXT,
    artifactDate                 TEXT,
    personID                     INTEGER,
    animalID                     INTEGER,
    eventID                      INTEGER,
    resqID                       INTEGER,
    artifactType                 TEXT,
    publicityRank                INTEGER,
    title                        TEXT,
    link                         TEXT,
    notes                        TEXT,
    image500                     BLOB,
    imageThumbnail               BLOB,
    documents                    BLOB,
    sequenceNo                   INTEGER DEFAULT 0  -- read at artifactsDB.vb:88-89,118 and written by the INSERT
);

-- autoComplete_Table  (SQL in: autoCompleteDB.vb)
CREATE TABLE autoComplete_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    cityAbbrev                   TEXT,
    city                         TEXT,
    state                        TEXT,
    zip                          TEXT
);

-- backups_Table  (SQL in: backupsDB.vb)
--   Frm1Backups.vb reads backupPath + backupFileName of `SELECT backups_Table.*` by column name.
CREATE TABLE backups_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    backupPath                   TEXT,
    backupFileName               TEXT,
    backupFolderOrDatabase       TEXT,
    notes                        TEXT
);

-- behaviors_Table  (SQL in: adHocsDB.vb, behaviorDB.vb)
CREATE TABLE behaviors_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    animal                       TEXT,
    behavior                     TEXT
);

-- diary_Table  (SQL in: DiaryDB.vb)
CREATE TABLE diary_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    animalID                     INTEGER,
    diaryRecordDate              TEXT,
    notes                        TEXT
);

-- donations_Table  (SQL in: adHocsDB.vb, donationsDB.vb, mailingListDB.vb)
CREATE TABLE donations_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    personID                     INTEGER,
    donationDate                 TEXT,
    amount                       NUMERIC,
    thankYou                     BOOLEAN,
    electronic                   BOOLEAN,
    inKind                       BOOLEAN,
    thankYouDate                 TEXT,
    notes                        TEXT,
    donationID                   INTEGER  -- WHERE at donationsDB.vb:130; never written (donationsDB.vb:290 aliases donations_Table.ID AS donationID)
);

-- events_Table  (SQL in: adHocsDB.vb, eventsDB.vb)
CREATE TABLE events_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    eventName                    TEXT,
    eventDate                    TEXT,
    location                     TEXT,
    city                         TEXT,
    state                        TEXT,
    zip                          TEXT,
    lead                         TEXT,
    contact                      TEXT,
    phone                        TEXT,
    email                        TEXT,
    website                      TEXT,
    notes                        TEXT
);

-- eventsPersonnel_Table  (SQL in: donationsDB.vb, eventsDB.vb)
CREATE TABLE eventsPersonnel_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    eventID                      INTEGER,
    personID                     INTEGER,
    role                         TEXT,
    donationDate                 TEXT,
    donationType                 TEXT,
    amount                       NUMERIC,
    electronic                   BOOLEAN,
    sponsorshipLevel             TEXT,
    spacesEncumbered             INTEGER,
    noOfSponsorships             INTEGER,
    auctionRaffleItem            TEXT,
    auctionRaffleGroup           INTEGER,
    donationRecordID             INTEGER,
    sponsor                      INTEGER,
    thankYou                     BOOLEAN,
    thankYouDate                 TEXT,
    notes                        TEXT
);

-- groupMembers_Table  (SQL in: groupsDB.vb)
CREATE TABLE groupMembers_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    groupID                      INTEGER,
    personID                     INTEGER,
    rectype                      TEXT,
    positionInGroup              TEXT,
    active                       BOOLEAN,
    actionDate                   TEXT,
    notes                        TEXT
);

-- groups_Table  (SQL in: adHocsDB.vb, groupsDB.vb)
CREATE TABLE groups_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    dateActive                   TEXT,
    dateInactive                 TEXT,
    groupName                    TEXT,
    active                       BOOLEAN,
    notes                        TEXT
);

-- healthProcedures_Table  (SQL in: healthProceduresDB.vb)
CREATE TABLE healthProcedures_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    animalType                   TEXT,
    proced                       TEXT
);

-- mailingList_Table  (SQL in: mailingListDB.vb)
--   ID is not named by any SQL string for this table; added as a key.
CREATE TABLE mailingList_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    personID                     INTEGER,
    firstName                    TEXT,
    lastName                     TEXT,
    street                       TEXT,
    city                         TEXT,
    state                        TEXT,
    zip                          TEXT
);

-- medicines_Table  (SQL in: healthDB.vb, medicinesDB.vb)
CREATE TABLE medicines_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    medicineName                 TEXT,
    usedFor                      TEXT,
    monthlyMed                   BOOLEAN,
    formulation                  TEXT,
    notes                        TEXT
);

-- meds_Table  (SQL in: animalsDB.vb, healthDB.vb, medsDB.vb)
CREATE TABLE meds_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    animalID                     INTEGER,
    animalName                   TEXT,
    medicineName                 TEXT,
    dueDate                      TEXT,
    notes                        TEXT,
    administered                 BOOLEAN,
    dateAdministered             TEXT,
    administeredBy               TEXT,
    prescriptionRecordNo         INTEGER,
    thisDosageAndPrescription    TEXT,
    clinic                       TEXT,
    veterinarian                 TEXT,
    monthlyMed                   BOOLEAN
);

-- membership_Table  (SQL in: membershipDB.vb)
CREATE TABLE membership_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    personID                     INTEGER,
    rectype                      TEXT,
    receivedDate                 TEXT,
    amount                       NUMERIC,
    newOrRenewal                 TEXT,
    electronic                   BOOLEAN,
    inKind                       BOOLEAN,
    membershipType               TEXT,
    expirationDate               TEXT,
    thankYou                     BOOLEAN,
    notes                        TEXT
);

-- membershipTypes_Table  (SQL in: membershipDB.vb)
CREATE TABLE membershipTypes_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    membershipType               TEXT
);

-- people_Table  (SQL in: adHocsDB.vb, animalMilestoneDB.vb, clinicDB.vb, donationsDB.vb, eventsDB.vb, groupsDB.vb, healthDB.vb, mailingListDB.vb, membershipDB.vb, peopleDB.vb, volunteerDB.vb, voucherDB.vb)
CREATE TABLE people_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    systemRecord                 BOOLEAN,
    firstName                    TEXT,
    lastName                     TEXT,
    MI                           TEXT,
    street                       TEXT,
    street2                      TEXT,
    city                         TEXT,
    state                        TEXT,
    zip                          TEXT,
    phone                        TEXT,
    otherPhone                   TEXT,
    email                        TEXT,
    mailList                     BOOLEAN,
    website                      TEXT,
    contact                      TEXT,
    rescueContact                TEXT,
    reasonForMailListExclusion   TEXT,
    notes                        TEXT,
    entityType                   TEXT,
    rescue                       BOOLEAN,
    hospital                     BOOLEAN,
    flag                         BOOLEAN,
    flagReason                   TEXT
);

-- petfinder_Table  (SQL in: animalsDB.vb, petfinderDB.vb)
--   ID is written explicitly (= animals_Table.ID, petfinderDB.vb:77), so no AUTOINCREMENT.
CREATE TABLE petfinder_Table (
    ID                           INTEGER PRIMARY KEY,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    passFail                     TEXT,
    Internal                     INTEGER,
    AnimalName                   TEXT,
    PrimaryBreed                 TEXT,
    SecondaryBreed               TEXT,
    Sex                          TEXT,
    Size                         TEXT,
    Age                          TEXT,
    "Desc"                       TEXT,
    Type                         TEXT,
    Status                       TEXT,
    Shots                        TEXT,
    Altered                      TEXT,
    NoDogs                       TEXT,
    NoCats                       TEXT,
    NoKids                       TEXT,
    Housetrained                 TEXT,
    Declawed                     TEXT,
    specialNeeds                 TEXT,
    Mix                          TEXT,
    photo1                       TEXT,
    photo2                       TEXT,
    photo3                       TEXT,
    photo4                       TEXT,
    photo5                       TEXT,
    photo6                       TEXT,
    arrival_date                 TEXT,
    birth_date                   TEXT,
    primaryColor                 TEXT,
    secondaryColor               TEXT,
    tertiaryColor                TEXT,
    coat_length                  TEXT,
    adoption_fee                 TEXT,
    display_adoption_fee         TEXT,
    adoption_fee_waived          TEXT,
    special_needs_notes          TEXT,
    no_other                     TEXT,
    no_other_note                TEXT,
    tags                         TEXT
);

-- petfinderCoatLengths_Table  (SQL in: petfinderDB.vb)
--   ID is not named by any SQL string for this table; added as a key.
CREATE TABLE petfinderCoatLengths_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    animal                       TEXT,
    coatLength                   TEXT
);

-- petfinderColors_Table  (SQL in: petfinderDB.vb)
--   ID is not named by any SQL string for this table; added as a key.
CREATE TABLE petfinderColors_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    animal                       TEXT,
    Color                        TEXT
);

-- petfinderPatterns_Table  (SQL in: petfinderDB.vb)
--   ID is not named by any SQL string for this table; added as a key.
--   Only `animal` is named by SQL (SELECT * at petfinderDB.vb:420); `pattern` is the value column the
--   missing Frm1PetfinderValidation would list (same shape as rescueGroupsPatterns_Table).
CREATE TABLE petfinderPatterns_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    animal                       TEXT,
    pattern                      TEXT
);

-- petfinderSpecies_Table  (SQL in: petfinderDB.vb)
--   ID is not named by any SQL string for this table; added as a key.
CREATE TABLE petfinderSpecies_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    animal                       TEXT,
    species                      TEXT
);

-- rescue_Table  (SQL in: rescueInfoDB.vb)
CREATE TABLE rescue_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueName                   TEXT,
    street                       TEXT,
    city                         TEXT,
    state                        TEXT,
    zip                          TEXT,
    phone                        TEXT,
    fax                          TEXT DEFAULT '',  -- read by Frm1Login.vb:178 and Frm1RescueInfo.vb:112,113,349; never written
    taxIDNo                      TEXT,
    email                        TEXT,
    website                      TEXT,
    facebook                     TEXT,
    twitter                      TEXT,
    petfinder                    TEXT,
    petfinderID                  TEXT,
    rescueGroupsID               TEXT,
    active                       BOOLEAN
);

-- rescueGroups_Table  (SQL in: rescueGroupsDB.vb)
CREATE TABLE rescueGroups_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    passFail                     TEXT,
    externalID                   INTEGER,
    status                       TEXT,
    internalID                   TEXT,
    name                         TEXT,
    type                         TEXT,
    priBreed                     TEXT,
    secBreed                     TEXT,
    color                        TEXT,
    mix                          TEXT,
    sex                          TEXT,
    okwithdogs                   TEXT,
    okwithcats                   TEXT,
    okwithkids                   TEXT,
    declawed                     TEXT,
    housebroken                  TEXT,
    age                          TEXT,
    specialNeeds                 TEXT,
    altered                      TEXT,
    size                         TEXT,
    uptodate                     TEXT,
    pattern                      TEXT,
    coatLength                   TEXT,
    dsc                          TEXT,
    photo1                       TEXT,
    photo2                       TEXT,
    photo3                       TEXT,
    photo4                       TEXT
);

-- rescueGroupsColors_Table  (SQL in: rescueGroupsDB.vb)
--   ID is not named by any SQL string for this table; added as a key.
CREATE TABLE rescueGroupsColors_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    animal                       TEXT,
    color                        TEXT
);

-- rescueGroupsPatterns_Table  (SQL in: rescueGroupsDB.vb)
--   ID is not named by any SQL string for this table; added as a key.
CREATE TABLE rescueGroupsPatterns_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    animal                       TEXT,
    pattern                      TEXT
);

-- rescueGroupsSpecies_Table  (SQL in: rescueGroupsDB.vb)
--   ID is not named by any SQL string for this table; added as a key.
CREATE TABLE rescueGroupsSpecies_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    animal                       TEXT,
    species                      TEXT
);

-- spayNeuterVouchers_Table  (SQL in: voucherDB.vb)
CREATE TABLE spayNeuterVouchers_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    personID                     INTEGER,
    appReceivedDate              TEXT,
    petsName                     TEXT,
    animal                       TEXT,
    gender                       TEXT,
    feeReceived                  NUMERIC,
    approved                     BOOLEAN,
    voucherNumber                TEXT,
    amount                       NUMERIC,
    status                       TEXT,
    sentDate                     TEXT,
    used                         BOOLEAN,
    clinic                       TEXT,
    amountPaid                   NUMERIC,
    checkNumber                  TEXT,
    datePaid                     TEXT,
    notes                        TEXT
);

-- sponsorshipLevels_Table  (SQL in: eventsDB.vb)
--   level is an Integer in cEventSponsorshipLevel and the list is ORDER BY level (eventsDB.vb:1227).
--   ID is not named by any SQL string for this table; added as a key.
CREATE TABLE sponsorshipLevels_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    eventID                      INTEGER,
    level                        INTEGER,
    name                         TEXT,
    criteria                     TEXT
);

-- users_Table  (SQL in: userDB.vb)
CREATE TABLE users_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    userName                     TEXT,
    phone                        TEXT,
    email                        TEXT,
    role                         TEXT,
    clinicName                   TEXT,
    active                       BOOLEAN,
    dateActive                   TEXT,
    dateInactive                 TEXT,
    authorizedToMakeBackups      BOOLEAN,
    userID                       TEXT,
    userPassword                 TEXT,
    mainPagesColor               TEXT,
    subPagesColor                TEXT,
    flaggedItemsColor            TEXT,
    notes                        TEXT
    -- test                       TEXT  (userDB.vb:397 updateQuery (never called) selects it as a probe)
    -- userCompanyTest            TEXT  (userDB.vb:382 checkColumnExist (never called) selects it as a probe)
);

-- vaccinationTypes_Table  (SQL in: vaccinationTypesDB.vb, vaccinesDB.vb)
CREATE TABLE vaccinationTypes_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    animalType                   TEXT,
    vaccinationType              TEXT
);

-- vaccines_Table  (SQL in: vaccinesDB.vb)
CREATE TABLE vaccines_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    active                       BOOLEAN,
    kind                         TEXT,
    animal                       TEXT,
    vaccineManufacturer          TEXT,
    vaccineSerialNumber          TEXT,
    expirationDate               TEXT
);

-- vets_Table  (SQL in: vetDB.vb)
CREATE TABLE vets_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    clinicID                     INTEGER,
    vetName                      TEXT
);

-- volunteerInterestPossibility_Table  (SQL in: volunteerDB.vb)
CREATE TABLE volunteerInterestPossibility_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    interest                     TEXT
);

-- volunteerInterests_Table  (SQL in: volunteerDB.vb)
--   ID is not named by any SQL string for this table; added as a key.
CREATE TABLE volunteerInterests_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    personID                     INTEGER,
    interest                     TEXT
);

-- volunteers_Table  (SQL in: volunteerDB.vb)
--   ID is not named by any SQL string for this table; added as a key.
CREATE TABLE volunteers_Table (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    rescueID                     INTEGER,
    rescueAcronym                TEXT,
    dateEntered                  TEXT,
    enteredBy                    TEXT,
    personID                     INTEGER,
    active                       BOOLEAN,
    dateActive                   TEXT,
    dateInactive                 TEXT,
    notes                        TEXT
);

-- UsageLog  (SQL in: commonHelper.vb:30 LogMessage, which has no caller)
--   The statement writes `dbo.UsageLog`; SQLite reads `dbo.` as a database name and fails
--   ("no such table: dbo.UsageLog"). The table is here so the statement works once `dbo.` is dropped.
CREATE TABLE UsageLog (
    ID                           INTEGER PRIMARY KEY AUTOINCREMENT,
    MessageDescription           TEXT,
    StackTrace                   TEXT,
    CodeLocation                 TEXT,
    LogType                      INTEGER,
    UserID                       TEXT,
    CreatedDate                  TEXT,
    FormName                     TEXT
);
