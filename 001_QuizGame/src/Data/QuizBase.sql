-- The QuizGame question base. The build makes Data/QuizBase.mdb (a SQLite file) from it.
CREATE TABLE Categories (ID_Category INTEGER PRIMARY KEY, Category TEXT);
CREATE TABLE Levels (ID_Level INTEGER PRIMARY KEY, Level_Descr TEXT, Level_Points INTEGER);
CREATE TABLE Typos_Synodeytikoy (ID_Synodeytikoy INTEGER PRIMARY KEY, Synodeytiko TEXT);
CREATE TABLE Questions (ID_Question INTEGER PRIMARY KEY, Category_ID INTEGER, Level_ID INTEGER,
  Question TEXT, Answer1 TEXT, Answer2 TEXT, Answer3 TEXT, Correct INTEGER,
  Synodeytiko_ID INTEGER, Filepath TEXT, Used BOOLEAN);
CREATE TABLE High_Scores (ID_HighScore INTEGER PRIMARY KEY AUTOINCREMENT, PlayerName TEXT, Points INTEGER);

INSERT INTO Categories VALUES (1, 'Ιστορία'), (2, 'Γεωγραφία'), (3, 'Επιστήμη');
INSERT INTO Levels VALUES (1, 'Εύκολο', 10), (2, 'Μέτριο', 20), (3, 'Δύσκολο', 30);
INSERT INTO Typos_Synodeytikoy VALUES (0, 'Κανένα'), (1, 'Εικόνα'), (2, 'Ήχος'), (3, 'Βίντεο');

INSERT INTO Questions VALUES
 (1, 1, 1, 'Σε ποια πόλη έγιναν οι πρώτοι σύγχρονοι Ολυμπιακοί Αγώνες;', 'Αθήνα', 'Παρίσι', 'Λονδίνο', 1, 0, NULL, 0),
 (2, 1, 1, 'Ποιος ήταν ο δάσκαλος του Μεγάλου Αλεξάνδρου;', 'Πλάτων', 'Αριστοτέλης', 'Σωκράτης', 2, 1, 'Media/Image1.png', 0),
 (3, 1, 2, 'Ποια χρονιά έγινε η Ναυμαχία της Σαλαμίνας;', '490 π.Χ.', '480 π.Χ.', '431 π.Χ.', 2, 0, NULL, 0),
 (4, 1, 3, 'Ποιος αυτοκράτορας ίδρυσε την Κωνσταντινούπολη;', 'Ιουστινιανός', 'Θεοδόσιος', 'Μέγας Κωνσταντίνος', 3, 3, 'Media/Video1.mpg', 0),
 (5, 2, 1, 'Ποιο είναι το ψηλότερο βουνό της Ελλάδας;', 'Όλυμπος', 'Παρνασσός', 'Ταΰγετος', 1, 1, 'Media/Image1.png', 0),
 (6, 2, 1, 'Ποια είναι η πρωτεύουσα της Κύπρου;', 'Λεμεσός', 'Λάρνακα', 'Λευκωσία', 3, 0, NULL, 0),
 (7, 2, 2, 'Ποιο είναι το μεγαλύτερο νησί της Ελλάδας;', 'Εύβοια', 'Κρήτη', 'Λέσβος', 2, 0, NULL, 0),
 (8, 2, 3, 'Ποιος ποταμός διασχίζει το Κάιρο;', 'Νείλος', 'Τίγρης', 'Ευφράτης', 1, 2, 'Media/Sound1.wav', 0),
 (9, 3, 1, 'Πόσους πλανήτες έχει το ηλιακό μας σύστημα;', 'Επτά', 'Οκτώ', 'Εννέα', 2, 0, NULL, 0),
 (10, 3, 2, 'Ποιο είναι το χημικό σύμβολο του χρυσού;', 'Au', 'Ag', 'Gd', 1, 2, 'Media/Sound1.wav', 0),
 (11, 3, 2, 'Σε πόσους βαθμούς Κελσίου βράζει το νερό στην επιφάνεια της θάλασσας;', '90', '100', '110', 2, 1, 'Media/Image1.png', 0),
 (12, 3, 3, 'Ποιος διατύπωσε τη θεωρία της σχετικότητας;', 'Νεύτων', 'Μπορ', 'Αϊνστάιν', 3, 3, 'Media/Video1.mpg', 0);
