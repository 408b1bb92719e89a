-- The empty race file: the build writes SpoResNEW.accdb (an SQLite database) from it.
-- Declared types give the .NET types of Access: DOUBLE Double, INT Int32, DATETIME DateTime, TEXT String.

CREATE TABLE tabSysPara (SysParaID TEXT PRIMARY KEY, txtSysParaValue TEXT);
INSERT INTO tabSysPara VALUES ('blnGuide', 'False');
INSERT INTO tabSysPara VALUES ('blnPenCalcM', 'False');
INSERT INTO tabSysPara VALUES ('blnPenCalcW', 'False');
INSERT INTO tabSysPara VALUES ('blnPreRun2', 'False');
INSERT INTO tabSysPara VALUES ('blnPreRun3', 'False');
INSERT INTO tabSysPara VALUES ('blnRaceSaved', 'False');
INSERT INTO tabSysPara VALUES ('blnRun2', 'False');
INSERT INTO tabSysPara VALUES ('blnRun3', 'False');
INSERT INTO tabSysPara VALUES ('blnZebraDesign', 'False');
INSERT INTO tabSysPara VALUES ('dblAdder', '0');
INSERT INTO tabSysPara VALUES ('dblBest5FinM', '0');
INSERT INTO tabSysPara VALUES ('dblBest5FinW', '0');
INSERT INTO tabSysPara VALUES ('dblBest5StartM', '0');
INSERT INTO tabSysPara VALUES ('dblBest5StartW', '0');
INSERT INTO tabSysPara VALUES ('dblFValue', '0');
INSERT INTO tabSysPara VALUES ('dblPenApplM', '0');
INSERT INTO tabSysPara VALUES ('dblPenApplW', '0');
INSERT INTO tabSysPara VALUES ('dblPenCalculatedM', '0');
INSERT INTO tabSysPara VALUES ('dblPenCalculatedW', '0');
INSERT INTO tabSysPara VALUES ('dblPenCalculationM', '0');
INSERT INTO tabSysPara VALUES ('dblPenCalculationW', '0');
INSERT INTO tabSysPara VALUES ('dblPenMax', '0');
INSERT INTO tabSysPara VALUES ('dblPenMin', '0');
INSERT INTO tabSysPara VALUES ('dblPtsMax', '0');
INSERT INTO tabSysPara VALUES ('dblPtsRaceM', '0');
INSERT INTO tabSysPara VALUES ('dblPtsRaceW', '0');
INSERT INTO tabSysPara VALUES ('dblZValue', '0');
INSERT INTO tabSysPara VALUES ('intBottomBorder', '0');
INSERT INTO tabSysPara VALUES ('intBottomLogoHeight', '0');
INSERT INTO tabSysPara VALUES ('intIntermediate', '0');
INSERT INTO tabSysPara VALUES ('intLeftLogoWidth', '0');
INSERT INTO tabSysPara VALUES ('intRaceLevel', '0');
INSERT INTO tabSysPara VALUES ('intRightLeftLogoHeight', '0');
INSERT INTO tabSysPara VALUES ('intRightLogoWidth', '0');
INSERT INTO tabSysPara VALUES ('intRun', '1');
INSERT INTO tabSysPara VALUES ('intTopBorder', '0');
INSERT INTO tabSysPara VALUES ('intTopLogoHeight', '0');
INSERT INTO tabSysPara VALUES ('strBottomLogo', '');
INSERT INTO tabSysPara VALUES ('strDataPath', 'NOTHING');
INSERT INTO tabSysPara VALUES ('strDisc', '');
INSERT INTO tabSysPara VALUES ('strFileName', 'NEW RACE');
INSERT INTO tabSysPara VALUES ('strGender', '');
INSERT INTO tabSysPara VALUES ('strImpPath', '');
INSERT INTO tabSysPara VALUES ('strImpXmlFile', '');
INSERT INTO tabSysPara VALUES ('strLeftLogo', '');
INSERT INTO tabSysPara VALUES ('strPlace', '');
INSERT INTO tabSysPara VALUES ('strRightLogo', '');
INSERT INTO tabSysPara VALUES ('strTopLogo', '');

CREATE TABLE tabRac (RacID INTEGER PRIMARY KEY, txtDiscID TEXT, txtRacCat TEXT, txtRacName1 TEXT, txtRacName2 TEXT, txtPlace TEXT, txtArea TEXT, datDate DATETIME, txtCodexL TEXT, txtCodexM TEXT, txtCompetitionCode TEXT, txtTim TEXT, txtData TEXT, txtCTName TEXT, txtCTNat TEXT, txtCTMail TEXT, txtCTPhone TEXT, txtCAName TEXT, txtCANat TEXT, txtTDName TEXT, txtTDNat TEXT, txtTDNr TEXT, txtREName TEXT, txtRENat TEXT, txtARName TEXT, txtARNat TEXT, txtCRName TEXT, txtCRNat TEXT, txtSRName TEXT, txtSRNat TEXT, txtFRName TEXT, txtFRNat TEXT, txtWeather TEXT, txtSnow TEXT, txtTempSt TEXT, txtTempFin TEXT);
INSERT INTO tabRac (RacID, datDate) VALUES (1, '2026-01-01 00:00:00');

CREATE TABLE tabCom (CompID INTEGER PRIMARY KEY AUTOINCREMENT,
    txtCode TEXT,
    txtRSC TEXT,
    numBIB INT,
    txtLstName TEXT,
    txtFstName TEXT,
    txtSex TEXT,
    datBirthDay DATETIME,
    txtClub TEXT,
    txtNat TEXT,
    txtArea TEXT,
    txtCla TEXT,
    txtCat TEXT,
    numPtsAct DOUBLE,
    numPtsRace DOUBLE,
    numPtsCup DOUBLE,
    numPCR DOUBLE,
    txtInf1 TEXT,
    txtInf2 TEXT,
    txtInf3 TEXT,
    txtInf4 TEXT,
    txtInf5 TEXT,
    txtGDLstName TEXT,
    txtGDFstName TEXT,
    numFact DOUBLE,
    numR1N INT,
    txtR1SToD TEXT,
    numR1SToD DOUBLE,
    txtR1I1ToD TEXT,
    numR1I1T DOUBLE,
    txtR1I1T TEXT,
    txtR1I1D TEXT,
    numR1I1R INT,
    txtR1I2ToD TEXT,
    numR1I2T DOUBLE,
    txtR1I2T TEXT,
    txtR1I2D TEXT,
    numR1I2R INT,
    txtR1I3ToD TEXT,
    numR1I3T DOUBLE,
    txtR1I3T TEXT,
    txtR1I3D TEXT,
    numR1I3R INT,
    txtR1FToD TEXT,
    numR1FT DOUBLE,
    numR1FTr DOUBLE,
    txtR1FT TEXT,
    txtR1D TEXT,
    numR1R INT,
    txtStatus1 TEXT,
    numR1Sort INT,
    numT1T DOUBLE,
    txtT1T TEXT,
    txtT1D TEXT,
    numT1R INT,
    numR2N INT,
    txtR2SToD TEXT,
    numR2SToD DOUBLE,
    txtR2I1ToD TEXT,
    numR2I1T DOUBLE,
    txtR2I1T TEXT,
    txtR2I1D TEXT,
    numR2I1R INT,
    txtR2I2ToD TEXT,
    numR2I2T DOUBLE,
    txtR2I2T TEXT,
    txtR2I2D TEXT,
    numR2I2R INT,
    txtR2I3ToD TEXT,
    numR2I3T DOUBLE,
    txtR2I3T TEXT,
    txtR2I3D TEXT,
    numR2I3R INT,
    txtR2FToD TEXT,
    numR2FT DOUBLE,
    numR2FTr DOUBLE,
    txtR2FT TEXT,
    txtR2D TEXT,
    numR2R INT,
    txtStatus2 TEXT,
    numR2Sort INT,
    numT2T DOUBLE,
    txtT2T TEXT,
    txtT2D TEXT,
    numT2R INT,
    numR3N INT,
    txtR3SToD TEXT,
    numR3SToD DOUBLE,
    txtR3I1ToD TEXT,
    numR3I1T DOUBLE,
    txtR3I1T TEXT,
    txtR3I1D TEXT,
    numR3I1R INT,
    txtR3I2ToD TEXT,
    numR3I2T DOUBLE,
    txtR3I2T TEXT,
    txtR3I2D TEXT,
    numR3I2R INT,
    txtR3I3ToD TEXT,
    numR3I3T DOUBLE,
    txtR3I3T TEXT,
    txtR3I3D TEXT,
    numR3I3R INT,
    txtR3FToD TEXT,
    numR3FT DOUBLE,
    numR3FTr DOUBLE,
    txtR3FT TEXT,
    txtR3D TEXT,
    numR3R INT,
    txtStatus3 TEXT,
    numR3Sort INT,
    numT3T DOUBLE,
    txtT3T TEXT,
    txtT3D TEXT,
    numT3R INT,
    txtStatusT TEXT,
    txtStatusR TEXT);

CREATE TABLE tabRns (RunID INTEGER PRIMARY KEY, txtRunName TEXT, txtCourseSetter TEXT, txtCourseSetterNat TEXT, txtStartTime TEXT, numGates INT);
INSERT INTO tabRns (RunID, txtRunName) VALUES (1, '1st Run');
INSERT INTO tabRns (RunID, txtRunName) VALUES (2, '2nd Run');
INSERT INTO tabRns (RunID, txtRunName) VALUES (3, '3rd Run');
