-- Stand-in for J-ばいぶる2008's own info table: rows 1 to 12, F2 of ID 1 the user's name.
CREATE TABLE info (ID INTEGER PRIMARY KEY, F1 TEXT, F2 TEXT);
INSERT INTO info VALUES (1, '利用者：', '試験 利用者');
INSERT INTO info VALUES (2, '情報2：', '');
INSERT INTO info VALUES (3, '情報3：', '');
INSERT INTO info VALUES (4, '情報4：', '');
INSERT INTO info VALUES (5, '情報5：', '');
INSERT INTO info VALUES (6, '情報6：', '');
INSERT INTO info VALUES (7, '情報7：', '');
INSERT INTO info VALUES (8, '情報8：', '');
INSERT INTO info VALUES (9, '登録日：', '');
INSERT INTO info VALUES (10, '起動：', '');
INSERT INTO info VALUES (11, 'JB1キー：', '');
INSERT INTO info VALUES (12, 'JB2キー：', '');
