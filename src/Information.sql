-- Information.mdb as an SQLite file: the tables and queries that Database.vb, the starting-lineup
-- forms and InformationDataSet name. The build runs it through sqlite3 next to the add-in.
-- IDs are AUTOINCREMENT so a deleted ID is not handed out again (the Visio documents keep them);
-- names are COLLATE NOCASE because the Is...Exist / Get...ID lookups compare them as Jet did.

CREATE TABLE tblTeam (TeamID INTEGER PRIMARY KEY AUTOINCREMENT, Team_Name TEXT COLLATE NOCASE, Coach_Name TEXT, ACoach_Name TEXT);
CREATE TABLE tblPlayers (PlayerID INTEGER PRIMARY KEY AUTOINCREMENT, Player_No INTEGER, Player_Name TEXT COLLATE NOCASE, Position_Name TEXT);
CREATE TABLE tblTeamPlayers (PlayerID INTEGER, TeamID INTEGER);
CREATE TABLE tblPlayersInFloor (PlayerID INTEGER, TeamID INTEGER);
CREATE TABLE tblPlayersStarter (PlayerID INTEGER, TeamID INTEGER);
CREATE TABLE tblTimer (TimerID INTEGER PRIMARY KEY AUTOINCREMENT, Timer_Name TEXT COLLATE NOCASE);
CREATE TABLE tblScorer (ScorerID INTEGER PRIMARY KEY AUTOINCREMENT, Scorer_Name TEXT COLLATE NOCASE);
CREATE TABLE tblAScorer (AScorerID INTEGER PRIMARY KEY AUTOINCREMENT, AScorer_Name TEXT COLLATE NOCASE);
CREATE TABLE tblShotClock (ShotClockID INTEGER PRIMARY KEY AUTOINCREMENT, ShotClock_Name TEXT COLLATE NOCASE);
CREATE TABLE tblSite (SiteID INTEGER PRIMARY KEY AUTOINCREMENT, Site_Name TEXT COLLATE NOCASE);
CREATE TABLE tblConference (ConferenceID INTEGER PRIMARY KEY AUTOINCREMENT, Conference_Name TEXT COLLATE NOCASE);
CREATE TABLE tblUmpire (UmpireID INTEGER PRIMARY KEY AUTOINCREMENT, Umpire_Name TEXT COLLATE NOCASE);
CREATE TABLE tblSecondary (SecondaryID INTEGER PRIMARY KEY AUTOINCREMENT, Secondary_Name TEXT COLLATE NOCASE);
CREATE TABLE tblTertiary (TertiaryID INTEGER PRIMARY KEY AUTOINCREMENT, Tertiary_Name TEXT COLLATE NOCASE);
CREATE TABLE tblColors (ColorName TEXT);
CREATE TABLE tblReference (IsActivated BOOLEAN, eMailAddress TEXT, ActivationCode TEXT, ExpiryDate DATETIME);

-- The saved queries. PName (looked up by GetPPlayerID) is built like every PlayerNameNo.
CREATE VIEW qryTeamPlayers AS
SELECT tp.PlayerID, tp.TeamID, p.Player_No, p.Player_Name, p.Position_Name, t.Team_Name, t.Coach_Name,
       p.Player_Name || ' (' || p.Player_No || ')' AS PName
FROM tblTeamPlayers tp JOIN tblPlayers p ON p.PlayerID = tp.PlayerID JOIN tblTeam t ON t.TeamID = tp.TeamID;

CREATE VIEW qryPlayersInFloor AS
SELECT q.PlayerID, q.TeamID, q.Player_No, q.Player_Name, q.Position_Name, q.Team_Name, q.Coach_Name, q.PName AS PlayerNameNo
FROM qryTeamPlayers q JOIN tblPlayersInFloor f ON f.PlayerID = q.PlayerID AND f.TeamID = q.TeamID;

CREATE VIEW qryPlayersInBench AS
SELECT q.PlayerID, q.TeamID, q.Player_No, q.Player_Name, q.Position_Name, q.Team_Name, q.Coach_Name, q.PName AS PlayerNameNo
FROM qryTeamPlayers q
WHERE NOT EXISTS (SELECT 1 FROM tblPlayersInFloor f WHERE f.PlayerID = q.PlayerID AND f.TeamID = q.TeamID);

CREATE VIEW qryPlayersStarter AS
SELECT p.PlayerID, p.Player_No, p.Player_Name, p.Position_Name, t.TeamID, t.Team_Name, t.Coach_Name, t.ACoach_Name,
       p.Player_Name || ' (' || p.Player_No || ')' AS PlayerNameNo
FROM tblPlayersStarter s JOIN tblPlayers p ON p.PlayerID = s.PlayerID JOIN tblTeam t ON t.TeamID = s.TeamID;

CREATE VIEW qryStartingPlayersInBench AS
SELECT q.PlayerID, q.TeamID, q.Player_No, q.Player_Name, q.Position_Name, q.Team_Name, q.Coach_Name, q.PName AS PlayerNameNo
FROM qryTeamPlayers q
WHERE NOT EXISTS (SELECT 1 FROM tblPlayersStarter s WHERE s.PlayerID = q.PlayerID AND s.TeamID = q.TeamID);

CREATE VIEW qryColors AS SELECT ColorName FROM tblColors;

-- Nothing in the code adds colours, yet the two jersey-colour lists must offer two different ones.
INSERT INTO tblColors (ColorName) VALUES ('White'), ('Black'), ('Red'), ('Blue'), ('Yellow'), ('Green');
