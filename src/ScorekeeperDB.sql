-- Schema of ScorekeeperDB.mdb (an SQLite file under the name the program opens, see stubs/Jet).
-- Yes/No columns hold Jet's -1/0; dates are stored as the program writes them ('15-Dec-2026').
CREATE TABLE Teams (Team_ID INTEGER PRIMARY KEY, Team_Name TEXT COLLATE NOCASE, Team_Description TEXT COLLATE NOCASE, Sort_Order INTEGER);
CREATE TABLE Seasons (Season_ID INTEGER PRIMARY KEY, Team_ID INTEGER, Season_Name TEXT COLLATE NOCASE, Number_Of_Periods INTEGER);
CREATE TABLE Players (Player_ID INTEGER PRIMARY KEY, Player_Name TEXT COLLATE NOCASE, First_Name TEXT COLLATE NOCASE, Last_Name TEXT COLLATE NOCASE,
    Home_Phone TEXT COLLATE NOCASE, Cell_Phone TEXT COLLATE NOCASE, Email TEXT COLLATE NOCASE, Parent1 TEXT COLLATE NOCASE, Parent2 TEXT COLLATE NOCASE,
    Address TEXT COLLATE NOCASE, Player_Comments TEXT COLLATE NOCASE, Is_Active INTEGER);
CREATE TABLE Season_Players (Season_Player_ID INTEGER PRIMARY KEY, Season_ID INTEGER, Player_ID INTEGER, Player_Number INTEGER);
CREATE TABLE Games (Game_ID INTEGER PRIMARY KEY, Season_ID INTEGER, Game_Date TEXT, Played_Against TEXT COLLATE NOCASE, Game_Number INTEGER,
    Game_Plan TEXT COLLATE NOCASE, Game_Results TEXT COLLATE NOCASE, Our_Team_Is_Home INTEGER);
CREATE TABLE Game_Imports (Game_Import_ID INTEGER PRIMARY KEY, Game_ID INTEGER, Imported_Xml TEXT);
CREATE TABLE Schemes (Scheme_ID INTEGER PRIMARY KEY, Season_ID INTEGER, Scheme_Name TEXT COLLATE NOCASE);
CREATE TABLE Positions (Position_ID INTEGER PRIMARY KEY, Scheme_ID INTEGER, Block_Num INTEGER, Position_Name TEXT COLLATE NOCASE);
CREATE TABLE Player_Positions (Player_Position_ID INTEGER PRIMARY KEY, Player_ID INTEGER, Position_ID INTEGER, Game_ID INTEGER, Period_Number INTEGER);
CREATE TABLE Practice_Plans (Practice_Plan_ID INTEGER PRIMARY KEY, Season_ID INTEGER, Practice_Date TEXT, Short_Description TEXT COLLATE NOCASE,
    Plan TEXT COLLATE NOCASE, Comments TEXT COLLATE NOCASE);
CREATE TABLE Stat_Types (Stat_Type_ID INTEGER PRIMARY KEY, Stat_Type TEXT COLLATE NOCASE, Display_Name TEXT COLLATE NOCASE, Sort_Order INTEGER, Is_Active INTEGER);
CREATE TABLE Stats (Stat_ID INTEGER PRIMARY KEY, Game_ID INTEGER, Stat_Type_ID INTEGER, Season_Player_ID INTEGER, Period INTEGER, Stat_Value INTEGER, Is_Our_Team INTEGER);
CREATE TABLE Error_Log (Error_ID INTEGER PRIMARY KEY, Error_Date TEXT, Error_Text TEXT);

-- One row for each member of clsScorekeeper.StatField.
INSERT INTO Stat_Types (Stat_Type_ID, Stat_Type, Display_Name, Sort_Order, Is_Active) VALUES
    (1, 'points', 'Points', 1, -1),
    (2, 'fouls', 'Fouls', 2, -1),
    (3, 'shots1', 'FT Att', 3, -1),
    (4, 'shots2', '2pt Att', 5, -1),
    (5, 'shots3', '3pt Att', 7, -1),
    (6, 'orebounds', 'O Reb', 9, -1),
    (7, 'drebounds', 'D Reb', 10, -1),
    (8, 'assists', 'Assists', 11, -1),
    (9, 'blocks', 'Blocks', 12, -1),
    (10, 'steals', 'Steals', 13, -1),
    (11, 'turnovers', 'Turnovers', 14, -1),
    (12, 'makes1', 'FT Made', 4, -1),
    (13, 'makes2', '2pt Made', 6, -1),
    (14, 'makes3', '3pt Made', 8, -1);
