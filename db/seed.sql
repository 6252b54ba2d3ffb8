-- ZALRINIX One: the rows a first login needs (load after db/schema.sql).
-- The same file is loaded into all four databases; the admin's user ID appears only in the
-- users_Table INSERT below, so one UPDATE per database can change it.
-- Every column a reader casts to a typed value is given a non-NULL value.

-- The organisation. Login reads it with ID = users_Table.rescueID AND active = 1
-- (src/rescueInfoDB.vb:45); fax is read by src/Frm1Login.vb:178 and src/Frm1RescueInfo.vb:349.
INSERT INTO rescue_Table (ID, rescueName, street, city, state, zip, phone, fax, taxIDNo, email, website,
    facebook, twitter, petfinder, petfinderID, rescueGroupsID, active)
VALUES (1, 'Example Rescue', '1 Main St', 'Springfield', 'IL', '62701', '555-0100', '', '', '', '',
    '', '', '', '', '', 1);

-- The first user. verifyCredentials (src/userDB.vb:254) needs active = 1 and the exact password;
-- getUserGlobals (src/Frm1Login.vb:201) and userDB's readers cast every column below.
-- mainPagesColor etc. must be KnownColor names (Color.FromName, src/Frm1Home.Buttons.vb:16).
INSERT INTO users_Table (ID, rescueID, rescueAcronym, dateEntered, enteredBy, userName, phone, email, role,
    clinicName, active, dateActive, dateInactive, authorizedToMakeBackups, userID, userPassword,
    mainPagesColor, subPagesColor, flaggedItemsColor, notes)
VALUES (1, 1, 'DEMO', '2024-01-01 00:00:00', 'seed', 'Administrator', '', '', 'Administrator',
    '', 1, '2024-01-01', '1900-01-01', 1, 'admin', 'changeme',
    'ControlLightLight', 'Control', 'Red', '');

-- The system person (g_IDofSystemRecord = 1, src/globals.vb:39): the "person" of Lost, Found,
-- Death and Released milestones. Milestone grids blank the names "System Record" and "N/A"
-- (src/Frm1Milestones.vb:139-145, src/Frm1MilestoneQuery.vb:260-265).
INSERT INTO people_Table (ID, rescueID, rescueAcronym, dateEntered, enteredBy, systemRecord, firstName,
    lastName, MI, street, street2, city, state, zip, phone, otherPhone, email, mailList, website, contact,
    rescueContact, reasonForMailListExclusion, notes, entityType, rescue, hospital, flag, flagReason)
VALUES (1, 1, 'DEMO', '2024-01-01 00:00:00', 'seed', 1, 'System Record',
    'N/A', '', '', '', '', '', '', '', '', '', 0, '', '',
    '', '', '', '', 0, 0, 0, '');

-- Animal types are stored in the plural; animalsDB.GetAnimalTypes (src/animalsDB.vb:495) derives
-- the singular ("Dogs" -> "Dog") that animals_Table.animal and the pet-site checks use.
INSERT INTO animalTypes_Table (rescueID, rescueAcronym, dateEntered, enteredBy, animalType)
VALUES (1, 'DEMO', '2024-01-01 00:00:00', 'seed', 'Dogs');
INSERT INTO animalTypes_Table (rescueID, rescueAcronym, dateEntered, enteredBy, animalType)
VALUES (1, 'DEMO', '2024-01-01 00:00:00', 'seed', 'Cats');

-- Suggested names (animalsDB.GetAnimalName, src/animalsDB.vb:86): Male and Female draw from their
-- own gender plus 'All'; Unknown draws only from 'Any'.
INSERT INTO animalNames_Table (gender, name) VALUES ('Male', 'Max');
INSERT INTO animalNames_Table (gender, name) VALUES ('Male', 'Charlie');
INSERT INTO animalNames_Table (gender, name) VALUES ('Male', 'Buddy');
INSERT INTO animalNames_Table (gender, name) VALUES ('Male', 'Rocky');
INSERT INTO animalNames_Table (gender, name) VALUES ('Female', 'Bella');
INSERT INTO animalNames_Table (gender, name) VALUES ('Female', 'Lucy');
INSERT INTO animalNames_Table (gender, name) VALUES ('Female', 'Daisy');
INSERT INTO animalNames_Table (gender, name) VALUES ('Female', 'Molly');
INSERT INTO animalNames_Table (gender, name) VALUES ('All', 'Sunny');
INSERT INTO animalNames_Table (gender, name) VALUES ('All', 'Pepper');
INSERT INTO animalNames_Table (gender, name) VALUES ('All', 'Shadow');
INSERT INTO animalNames_Table (gender, name) VALUES ('Any', 'Scout');
INSERT INTO animalNames_Table (gender, name) VALUES ('Any', 'Biscuit');
INSERT INTO animalNames_Table (gender, name) VALUES ('Any', 'Patch');

-- Pet-site lookup lists, read only by the export checks and the validation screens.
-- `animal` is the singular type (animals_Table.animal: 'Dog', 'Cat'); species is compared with
-- animals_Table.breed and colour with animals_Table.color (src/frm1Petfinder.vb:114-180,
-- src/Frm1RescueGroups.vb:67-160); RescueGroups accepts only coat lengths Short/Medium/Long.
INSERT INTO petfinderSpecies_Table (animal, species) VALUES ('Dog', 'Beagle');
INSERT INTO petfinderSpecies_Table (animal, species) VALUES ('Dog', 'Boxer');
INSERT INTO petfinderSpecies_Table (animal, species) VALUES ('Dog', 'German Shepherd Dog');
INSERT INTO petfinderSpecies_Table (animal, species) VALUES ('Dog', 'Labrador Retriever');
INSERT INTO petfinderSpecies_Table (animal, species) VALUES ('Dog', 'Mixed Breed');
INSERT INTO petfinderSpecies_Table (animal, species) VALUES ('Cat', 'Domestic Long Hair');
INSERT INTO petfinderSpecies_Table (animal, species) VALUES ('Cat', 'Domestic Medium Hair');
INSERT INTO petfinderSpecies_Table (animal, species) VALUES ('Cat', 'Domestic Short Hair');
INSERT INTO petfinderSpecies_Table (animal, species) VALUES ('Cat', 'Maine Coon');
INSERT INTO petfinderSpecies_Table (animal, species) VALUES ('Cat', 'Siamese');

INSERT INTO petfinderColors_Table (animal, Color) VALUES ('Dog', 'Black');
INSERT INTO petfinderColors_Table (animal, Color) VALUES ('Dog', 'Brown');
INSERT INTO petfinderColors_Table (animal, Color) VALUES ('Dog', 'Gray');
INSERT INTO petfinderColors_Table (animal, Color) VALUES ('Dog', 'Tan');
INSERT INTO petfinderColors_Table (animal, Color) VALUES ('Dog', 'White');
INSERT INTO petfinderColors_Table (animal, Color) VALUES ('Cat', 'Black');
INSERT INTO petfinderColors_Table (animal, Color) VALUES ('Cat', 'Cream');
INSERT INTO petfinderColors_Table (animal, Color) VALUES ('Cat', 'Gray');
INSERT INTO petfinderColors_Table (animal, Color) VALUES ('Cat', 'Orange');
INSERT INTO petfinderColors_Table (animal, Color) VALUES ('Cat', 'White');

INSERT INTO petfinderCoatLengths_Table (animal, coatLength) VALUES ('Dog', 'Short');
INSERT INTO petfinderCoatLengths_Table (animal, coatLength) VALUES ('Dog', 'Medium');
INSERT INTO petfinderCoatLengths_Table (animal, coatLength) VALUES ('Dog', 'Long');
INSERT INTO petfinderCoatLengths_Table (animal, coatLength) VALUES ('Cat', 'Short');
INSERT INTO petfinderCoatLengths_Table (animal, coatLength) VALUES ('Cat', 'Medium');
INSERT INTO petfinderCoatLengths_Table (animal, coatLength) VALUES ('Cat', 'Long');

INSERT INTO petfinderPatterns_Table (animal, pattern) VALUES ('Dog', 'Solid');
INSERT INTO petfinderPatterns_Table (animal, pattern) VALUES ('Dog', 'Bicolor');
INSERT INTO petfinderPatterns_Table (animal, pattern) VALUES ('Dog', 'Brindle');
INSERT INTO petfinderPatterns_Table (animal, pattern) VALUES ('Dog', 'Spotted');
INSERT INTO petfinderPatterns_Table (animal, pattern) VALUES ('Cat', 'Solid');
INSERT INTO petfinderPatterns_Table (animal, pattern) VALUES ('Cat', 'Bicolor');
INSERT INTO petfinderPatterns_Table (animal, pattern) VALUES ('Cat', 'Tabby');
INSERT INTO petfinderPatterns_Table (animal, pattern) VALUES ('Cat', 'Tortoiseshell');

INSERT INTO rescueGroupsSpecies_Table (animal, species) VALUES ('Dog', 'Beagle');
INSERT INTO rescueGroupsSpecies_Table (animal, species) VALUES ('Dog', 'Boxer');
INSERT INTO rescueGroupsSpecies_Table (animal, species) VALUES ('Dog', 'German Shepherd Dog');
INSERT INTO rescueGroupsSpecies_Table (animal, species) VALUES ('Dog', 'Labrador Retriever');
INSERT INTO rescueGroupsSpecies_Table (animal, species) VALUES ('Dog', 'Mixed Breed');
INSERT INTO rescueGroupsSpecies_Table (animal, species) VALUES ('Cat', 'Domestic Long Hair');
INSERT INTO rescueGroupsSpecies_Table (animal, species) VALUES ('Cat', 'Domestic Medium Hair');
INSERT INTO rescueGroupsSpecies_Table (animal, species) VALUES ('Cat', 'Domestic Short Hair');
INSERT INTO rescueGroupsSpecies_Table (animal, species) VALUES ('Cat', 'Maine Coon');
INSERT INTO rescueGroupsSpecies_Table (animal, species) VALUES ('Cat', 'Siamese');

INSERT INTO rescueGroupsColors_Table (animal, color) VALUES ('Dog', 'Black');
INSERT INTO rescueGroupsColors_Table (animal, color) VALUES ('Dog', 'Brown');
INSERT INTO rescueGroupsColors_Table (animal, color) VALUES ('Dog', 'Gray');
INSERT INTO rescueGroupsColors_Table (animal, color) VALUES ('Dog', 'Tan');
INSERT INTO rescueGroupsColors_Table (animal, color) VALUES ('Dog', 'White');
INSERT INTO rescueGroupsColors_Table (animal, color) VALUES ('Cat', 'Black');
INSERT INTO rescueGroupsColors_Table (animal, color) VALUES ('Cat', 'Cream');
INSERT INTO rescueGroupsColors_Table (animal, color) VALUES ('Cat', 'Gray');
INSERT INTO rescueGroupsColors_Table (animal, color) VALUES ('Cat', 'Orange');
INSERT INTO rescueGroupsColors_Table (animal, color) VALUES ('Cat', 'White');

INSERT INTO rescueGroupsPatterns_Table (animal, pattern) VALUES ('Dog', 'Solid');
INSERT INTO rescueGroupsPatterns_Table (animal, pattern) VALUES ('Dog', 'Bicolor');
INSERT INTO rescueGroupsPatterns_Table (animal, pattern) VALUES ('Dog', 'Brindle');
INSERT INTO rescueGroupsPatterns_Table (animal, pattern) VALUES ('Dog', 'Spotted');
INSERT INTO rescueGroupsPatterns_Table (animal, pattern) VALUES ('Cat', 'Solid');
INSERT INTO rescueGroupsPatterns_Table (animal, pattern) VALUES ('Cat', 'Bicolor');
INSERT INTO rescueGroupsPatterns_Table (animal, pattern) VALUES ('Cat', 'Tabby');
INSERT INTO rescueGroupsPatterns_Table (animal, pattern) VALUES ('Cat', 'Tortoiseshell');
