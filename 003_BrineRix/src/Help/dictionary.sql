-- System database: the build encrypts it to Help/alvodor141108.db3 with the key SearchEngine.vb passes to
-- SetPassword. Every table has the word column and the 61 word-class columns of DicTable. Words and meanings
-- are stored as DEcodeMark gives them for their language (plain text in the comment); meanings join with " | ".
CREATE TABLE w(Noun TEXT, Conjunction TEXT, Adjective TEXT, Verb TEXT, Accounting TEXT, Preposition TEXT, Aesthetic TEXT, ArtsCrafts TEXT, Pronoun TEXT, Botany TEXT, Chemistry TEXT, CivilMechanical TEXT, Economics TEXT, Electrical TEXT, Geography TEXT, IT TEXT, Law TEXT, Logic TEXT, Mathematics TEXT, Medicine TEXT, Management TEXT, Physics TEXT, Psychology TEXT, Sociology TEXT, Statistics TEXT, Surveying TEXT, WeavingPottery TEXT, Other TEXT, Abbreviate TEXT, Adverb TEXT, communicative TEXT, idiom TEXT, Prefix TEXT, a TEXT, vt TEXT, l TEXT, fr TEXT, ph TEXT, ex TEXT, base TEXT, bpl TEXT, vi TEXT, part TEXT, s TEXT, pl TEXT, question TEXT, colloquial TEXT, vn TEXT, aux TEXT, archaic TEXT, interjection TEXT, derogatory TEXT, compound TEXT, dia TEXT, tch TEXT, proverbs TEXT, ss TEXT, poet TEXT, pp TEXT, gr TEXT, phrase TEXT);
CREATE TABLE English_Sinhala AS SELECT CAST(NULL AS TEXT) AS ENGLISH, * FROM w WHERE 0;
CREATE TABLE Sinhala_English AS SELECT CAST(NULL AS TEXT) AS SINHALA, * FROM w WHERE 0;
CREATE TABLE English_Hindi AS SELECT CAST(NULL AS TEXT) AS ENGLISH, * FROM w WHERE 0;
CREATE TABLE Hindi_English AS SELECT CAST(NULL AS TEXT) AS Hindi, * FROM w WHERE 0;
CREATE TABLE English_Korean AS SELECT CAST(NULL AS TEXT) AS ENGLISH, * FROM w WHERE 0;
CREATE TABLE Korean_English AS SELECT CAST(NULL AS TEXT) AS Korean, * FROM w WHERE 0;
CREATE TABLE English_Tamil AS SELECT CAST(NULL AS TEXT) AS ENGLISH, * FROM w WHERE 0;
CREATE TABLE Tamil_English AS SELECT CAST(NULL AS TEXT) AS Tamil, * FROM w WHERE 0;
CREATE TABLE English_Indonesian AS SELECT CAST(NULL AS TEXT) AS ENGLISH, * FROM w WHERE 0;
CREATE TABLE Indonesian_English AS SELECT CAST(NULL AS TEXT) AS Indonesian, * FROM w WHERE 0;
CREATE TABLE English_Chinese AS SELECT CAST(NULL AS TEXT) AS ENGLISH, * FROM w WHERE 0;
CREATE TABLE Chinese_English AS SELECT CAST(NULL AS TEXT) AS Chinese, * FROM w WHERE 0;
CREATE TABLE English_French AS SELECT CAST(NULL AS TEXT) AS ENGLISH, * FROM w WHERE 0;
CREATE TABLE French_English AS SELECT CAST(NULL AS TEXT) AS French, * FROM w WHERE 0;
CREATE TABLE English_Japanese AS SELECT CAST(NULL AS TEXT) AS ENGLISH, * FROM w WHERE 0;
CREATE TABLE Japanese_English AS SELECT CAST(NULL AS TEXT) AS Japanese, * FROM w WHERE 0;
CREATE TABLE English_Italian AS SELECT CAST(NULL AS TEXT) AS ENGLISH, * FROM w WHERE 0;
CREATE TABLE Italian_English AS SELECT CAST(NULL AS TEXT) AS Italian, * FROM w WHERE 0;
CREATE TABLE English_German AS SELECT CAST(NULL AS TEXT) AS ENGLISH, * FROM w WHERE 0;
CREATE TABLE German_English AS SELECT CAST(NULL AS TEXT) AS German, * FROM w WHERE 0;
CREATE TABLE English_Arabic AS SELECT CAST(NULL AS TEXT) AS ENGLISH, * FROM w WHERE 0;
CREATE TABLE Arabic_English AS SELECT CAST(NULL AS TEXT) AS Arabic, * FROM w WHERE 0;
CREATE TABLE English_Telugu AS SELECT CAST(NULL AS TEXT) AS ENGLISH, * FROM w WHERE 0;
CREATE TABLE Telugu_English AS SELECT CAST(NULL AS TEXT) AS Telugu, * FROM w WHERE 0;
CREATE TABLE English_Urdu AS SELECT CAST(NULL AS TEXT) AS ENGLISH, * FROM w WHERE 0;
CREATE TABLE Urdu_English AS SELECT CAST(NULL AS TEXT) AS Urdu, * FROM w WHERE 0;
CREATE TABLE English_Spanish AS SELECT CAST(NULL AS TEXT) AS ENGLISH, * FROM w WHERE 0;
CREATE TABLE Spanish_English AS SELECT CAST(NULL AS TEXT) AS Spanish, * FROM w WHERE 0;
DROP TABLE w;
CREATE TABLE tblInputKit(Unicode TEXT);
CREATE TABLE tblOwner(OwnerName TEXT, UpdateDate TEXT);
INSERT INTO tblOwner VALUES('Sample', '2014.10.28');
-- water: Noun ජලය | වතුර; Verb වතුර දමනවා
INSERT INTO English_Sinhala(ENGLISH, Noun, Verb) VALUES('¿Ŋ¥Ń±', 'ý€∆ | ⋆₨Éʠ', '⋆₨Éʠ ﬁ∏π⋆È');
-- watch: Noun ඔරලෝසුව; Verb බලනවා
INSERT INTO English_Sinhala(ENGLISH, Noun, Verb) VALUES('¿Ŋ¥ŢƱ', '◊ʠ€ÝŒÉ⋆', 'Ÿ€π⋆È');
-- tree: Noun ගස
INSERT INTO English_Sinhala(ENGLISH, Noun) VALUES('¥±ŃŃ', '₹Œ');
-- good morning: phrase සුභ උදෑසනක්
INSERT INTO English_Sinhala(ENGLISH, phrase) VALUES('ƙßßŨ Ąß±ÖƩÖƙ', 'ŒÉñ ®ﬁÎŒπµÁ');
-- ජලය: Noun water
INSERT INTO Sinhala_English(SINHALA, Noun) VALUES('ý€∆', '¿Ŋ¥Ń±');
-- වතුර: Noun water
INSERT INTO Sinhala_English(SINHALA, Noun) VALUES('⋆₨Éʠ', '¿Ŋ¥Ń±');
-- බලනවා: Verb watch | see
INSERT INTO Sinhala_English(SINHALA, Verb) VALUES('Ÿ€π⋆È', '¿Ŋ¥ŢƱ | ¶ŃŃ');
-- ගස: Noun tree
INSERT INTO Sinhala_English(SINHALA, Noun) VALUES('₹Œ', '¥±ŃŃ');
-- water: Noun eau
INSERT INTO English_French(ENGLISH, Noun) VALUES('water', 'eau');
-- watch: Noun montre; Verb regarder
INSERT INTO English_French(ENGLISH, Noun, Verb) VALUES('watch', 'montre', 'regarder');
-- see: Verb voir
INSERT INTO English_French(ENGLISH, Verb) VALUES('see', 'voir');
-- good morning: phrase bonjour
INSERT INTO English_French(ENGLISH, phrase) VALUES('good morning', 'bonjour');
-- eau: Noun water
INSERT INTO French_English(French, Noun) VALUES('eau', 'water');
-- été: Noun summer
INSERT INTO French_English(French, Noun) VALUES('été', 'summer');
-- regarder: Verb watch | look at
INSERT INTO French_English(French, Verb) VALUES('regarder', 'watch | look at');
-- water: Noun நீர் | தண்ணீர்
INSERT INTO English_Tamil(ENGLISH, Noun) VALUES('¿Ŋ¥Ń±', 'நீர் | தண்ணீர்');
-- tree: Noun மரம்
INSERT INTO English_Tamil(ENGLISH, Noun) VALUES('¥±ŃŃ', 'மரம்');
-- நீர்: Noun water
INSERT INTO Tamil_English(Tamil, Noun) VALUES('நீர்', '¿Ŋ¥Ń±');
-- மரம்: Noun tree
INSERT INTO Tamil_English(Tamil, Noun) VALUES('மரம்', '¥±ŃŃ');
-- ජලය, ජනතාව, ගස
INSERT INTO tblInputKit VALUES('ý€∆'), ('ýπ₨È⋆'), ('₹Œ');
