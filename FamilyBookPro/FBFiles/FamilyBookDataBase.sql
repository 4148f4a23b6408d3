-- FamilyBook's database: the tables of the program's Access file FamilyBookDataBase.mdb, as SQLite
-- (the OleDb stand-in in stubs/OleDb opens it). The build makes FBFiles/FamilyBookDataBase.mdb from
-- this file. Column 0 of each table is its AutoNumber id; the other columns stand in the order the
-- program reads them by position (Item(n)), under the names it writes them by. Dates are DATETIME;
-- 11/11/1111 means "no date".

-- People.
CREATE TABLE tbl_user (
  userid INTEGER PRIMARY KEY AUTOINCREMENT,
  UserBName TEXT,        -- 1 first name
  userMName TEXT,        -- 2 middle name
  userOName TEXT,        -- 3 other name
  userBFam TEXT,         -- 4 family name
  userOFam TEXT,         -- 5 maiden name
  userima TEXT,          -- 6 mother's name
  useraba TEXT,          -- 7 father's name
  userDate DATETIME,     -- 8 birth
  userBritD DATETIME,    -- 9 brit
  userbarD DATETIME,     -- 10 bar/bat mitzvah
  userEdate DATETIME,    -- 11 death
  userEdateHeb TEXT,     -- 12 Hebrew date of death
  benbat INT,            -- 13 1 son, 0 daughter
  userBurndateHeb TEXT,  -- 14 Hebrew date of birth
  userInfo1 TEXT,        -- 15
  str1 TEXT,             -- 16 address
  str2 TEXT,             -- 17 phone
  str3 TEXT,             -- 18 e-mail
  str4 TEXT,             -- 19 status
  var1 TEXT,             -- 20
  var2 TEXT,             -- 21
  var3 TEXT,             -- 22 date precision codes
  var4 TEXT,             -- 23 1 when died
  userInfo2 TEXT,        -- 24
  userInfo3 TEXT         -- 25
);

-- Families (a couple and their children).
CREATE TABLE tbl_fam (
  famid INTEGER PRIMARY KEY AUTOINCREMENT,
  FamilyName TEXT,       -- 1
  FatherName TEXT,       -- 2
  MotherName TEXT,       -- 3
  FamilyOldName TEXT,    -- 4 mother's maiden name
  WedDate DATETIME,      -- 5
  ChildNum INT,          -- 6
  abaid TEXT,            -- 7 Hebrew wedding date as a number
  imaid INT,             -- 8 grandchildren shown: 0 none, 1 father's, 2 mother's, 3 both
  abaGaros INT,          -- 9 famid of the father's parents' family
  imaGrosa INT,          -- 10 famid of the mother's parents' family
  ShowBothFam INT,       -- 11
  str1 TEXT,             -- 12 divorce code
  str2 TEXT,             -- 13 Hebrew wedding date
  str3 TEXT,             -- 14 divorce date
  str4 TEXT,             -- 15
  var1 TEXT,             -- 16 "0" Hebrew, "1" English conjunction
  var2 TEXT,             -- 17
  var3 TEXT,             -- 18 single parent: 9 none, 1 father, 2 mother
  var4 TEXT              -- 19 date precision code
);

-- Who sits in which place of a family: cnumber 1-20 children, 21 father, 22 mother.
CREATE TABLE tbl_child_fam (
  childfamid INTEGER PRIMARY KEY AUTOINCREMENT,
  famid INT,             -- 1
  userid INT,            -- 2
  cnumber INT,           -- 3
  loadcfamid INT,        -- 4 famid of the person's own family
  str1 TEXT,             -- 5
  str2 TEXT,             -- 6
  str3 TEXT,             -- 7
  str4 TEXT,             -- 8
  var1 TEXT,             -- 9 order among a parent's families
  var2 TEXT,             -- 10
  var3 TEXT,             -- 11
  var4 TEXT              -- 12
);

-- Pictures (the files are in FBFiles/FBPictures).
CREATE TABLE tbl_pic (
  picid INTEGER PRIMARY KEY AUTOINCREMENT,
  picname TEXT,          -- 1 file name
  realpicname TEXT,      -- 2 original file name
  picsize TEXT,          -- 3 H or L
  famid INT,             -- 4
  userid INT,            -- 5
  ZogId INT,             -- 6 famid of the couple
  defPic INT,            -- 7 1 for the person's own picture
  pictitle TEXT,         -- 8
  picdescribe TEXT,      -- 9
  picdate DATETIME,      -- 10
  picperiod TEXT,        -- 11
  userage TEXT,          -- 12
  NumOfPic INT,          -- 13
  shrink INT,            -- 14
  str1 TEXT,             -- 15 date precision code
  str2 TEXT,             -- 16
  str3 TEXT,             -- 17
  str4 TEXT,             -- 18
  var1 INT,              -- 19 category (sysid of a PicCategory row)
  var2 INT,              -- 20 category
  var3 INT,              -- 21 category
  var4 TEXT              -- 22
);

-- A family's history, in the order of column 3.
CREATE TABLE tbl_fam_info (
  faminfoid INTEGER PRIMARY KEY AUTOINCREMENT,
  faminfo TEXT,          -- 1
  famid INT,             -- 2
  "order" INT,           -- 3
  str1 TEXT,             -- 4
  str2 TEXT,             -- 5
  str3 TEXT,             -- 6
  str4 TEXT,             -- 7
  var1 TEXT,             -- 8
  var2 TEXT,             -- 9
  var3 TEXT,             -- 10
  var4 TEXT              -- 11
);

-- Videos (the files are in FBFiles/FBVideo).
CREATE TABLE tbl_vid (
  vidid INTEGER PRIMARY KEY AUTOINCREMENT,
  VidTitle TEXT,         -- 1
  VidDetails TEXT,       -- 2
  VidFile TEXT,          -- 3
  VidYear TEXT,          -- 4 period
  famid INT,             -- 5
  str1 TEXT,             -- 6
  str2 TEXT,             -- 7
  str3 TEXT,             -- 8
  str4 TEXT,             -- 9
  var1 TEXT,             -- 10 start time
  var2 TEXT,             -- 11 end time
  var3 TEXT,             -- 12
  var4 TEXT              -- 13
);

-- Settings, one row per name in column 1. "0" means not set.
CREATE TABLE tbl_sys (
  sysid INTEGER PRIMARY KEY AUTOINCREMENT,
  sysName TEXT,          -- 1
  var1 TEXT,             -- 2
  var2 TEXT,             -- 3
  var3 TEXT,             -- 4
  var4 TEXT,             -- 5
  var5 TEXT,             -- 6
  var6 TEXT,             -- 7
  var7 TEXT,             -- 8
  var8 TEXT,             -- 9
  var9 TEXT,             -- 10
  var10 TEXT,            -- 11
  depDate DATETIME       -- 12
);

-- The settings the program updates but never adds, as a fresh installation holds them: no
-- password (var1 "0") and no language chosen, so the first start asks for both; no titles, start
-- picture, deployment texts or music. The program adds all other rows itself.
INSERT INTO tbl_sys (sysName, var1, var2, var3, var4, var5, var6, var7, var8, var9, var10, depDate) VALUES
  ('Password',    '0', '0', '0', '0', '0', '0', '0', '0', '0', '0', '1111-11-11 00:00:00'),
  ('Lang',        '0', '0', '0', '0', '0', '0', '0', '0', '0', '0', '1111-11-11 00:00:00'),
  ('TitleTop',    '0', '0', '0', '0', '0', '0', '0', '0', '0', '0', '1111-11-11 00:00:00'),
  ('Title',       '0', '0', '0', '0', '0', '0', '0', '0', '0', '0', '1111-11-11 00:00:00'),
  ('PicStart',    '0', '0', '0', '0', '0', '0', '0', '0', '0', '0', '1111-11-11 00:00:00'),
  ('UserDeploy',  '0', '0', '0', '0', '0', '0', '0', '0', '0', '0', '1111-11-11 00:00:00'),
  ('CreditTop',   '0', '0', '0', '0', '0', '0', '0', '0', '0', '0', '1111-11-11 00:00:00'),
  ('CreditDown',  '0', '0', '0', '0', '0', '0', '0', '0', '0', '0', '1111-11-11 00:00:00'),
  ('DefSoundSet', '0', '0', '0', '0', '0', '0', '0', '0', '0', '0', '1111-11-11 00:00:00');
