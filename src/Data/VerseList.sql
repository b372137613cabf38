-- Schema of the verse-list database (Data/VerseList.lst) and its two read-only lists, 1 in
-- English and 2 in Tamil.
CREATE TABLE VL_List (L_ID INTEGER PRIMARY KEY AUTOINCREMENT, L_Name TEXT, L_Lang TEXT, L_Notes TEXT);
CREATE TABLE VL_Verse (V_L_ID INTEGER, V_ID INTEGER);
INSERT INTO VL_List VALUES (1, 'Wisdom for every day', 'E', '{\rtf1\ansi{\fonttbl{\f0 Arial;}}\f0\fs20 Verses on wisdom and life, kept with the program.\par}');
INSERT INTO VL_List VALUES (2, '[Ta] Wisdom for every day', 'T', '{\rtf1\ansi{\fonttbl{\f0 Tamil Bible;}}\f0\fs20 [Ta] verses on wisdom and life.\par}');
INSERT INTO VL_Verse VALUES (1, 11);
INSERT INTO VL_Verse VALUES (1, 20);
INSERT INTO VL_Verse VALUES (1, 146);
INSERT INTO VL_Verse VALUES (2, 11);
INSERT INTO VL_Verse VALUES (2, 20);
INSERT INTO VL_Verse VALUES (2, 146);
