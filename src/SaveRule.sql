-- 倒班规则数据库：由构建用 sqlite3 生成 SaveRule.mdb
-- RuleList 的行序即主窗口“第一规则”到“第五规则”的顺序；每条规则一张倒班周期表、一张班组表。
CREATE TABLE RuleList (ID INTEGER PRIMARY KEY, SetDate DATETIME, Info TEXT, RoundTable TEXT, ClassTable TEXT);
INSERT INTO RuleList VALUES (1, '2026-01-01', '四班三倒，八天一轮', 'Round1', 'Class1');
INSERT INTO RuleList VALUES (2, '2026-01-01', '三班两倒，六天一轮', 'Round2', 'Class2');
INSERT INTO RuleList VALUES (3, '2026-01-01', '四班两倒，四天一轮', 'Round3', 'Class3');
INSERT INTO RuleList VALUES (4, '2026-01-01', '五班三倒，十天一轮', 'Round4', 'Class4');
INSERT INTO RuleList VALUES (5, '2024-01-01', '常白班，周一至周五上班', 'Round5', 'Class5');

CREATE TABLE Round1 (No INTEGER, Info TEXT);
INSERT INTO Round1 VALUES (0, '白班'), (1, '白班'), (2, '中班'), (3, '中班'), (4, '夜班'), (5, '夜班'), (6, '休息'), (7, '休息');
CREATE TABLE Class1 (No INTEGER, Name TEXT, "Begin" INTEGER, Info TEXT);
INSERT INTO Class1 VALUES (1, '甲班', 0, '一车间甲班'), (2, '乙班', 2, '一车间乙班'), (3, '丙班', 4, '一车间丙班'), (4, '丁班', 6, '一车间丁班');

CREATE TABLE Round2 (No INTEGER, Info TEXT);
INSERT INTO Round2 VALUES (0, '白班'), (1, '白班'), (2, '夜班'), (3, '夜班'), (4, '休息'), (5, '休息');
CREATE TABLE Class2 (No INTEGER, Name TEXT, "Begin" INTEGER, Info TEXT);
INSERT INTO Class2 VALUES (1, '一班', 0, '运行一班'), (2, '二班', 2, '运行二班'), (3, '三班', 4, '运行三班');

CREATE TABLE Round3 (No INTEGER, Info TEXT);
INSERT INTO Round3 VALUES (0, '白班'), (1, '夜班'), (2, '下夜'), (3, '休息');
CREATE TABLE Class3 (No INTEGER, Name TEXT, "Begin" INTEGER, Info TEXT);
INSERT INTO Class3 VALUES (1, 'A班', 0, '值班A组'), (2, 'B班', 1, '值班B组'), (3, 'C班', 2, '值班C组'), (4, 'D班', 3, '值班D组');

CREATE TABLE Round4 (No INTEGER, Info TEXT);
INSERT INTO Round4 VALUES (0, '白班'), (1, '白班'), (2, '中班'), (3, '中班'), (4, '夜班'), (5, '夜班'), (6, '休息'), (7, '休息'), (8, '休息'), (9, '休息');
CREATE TABLE Class4 (No INTEGER, Name TEXT, "Begin" INTEGER, Info TEXT);
INSERT INTO Class4 VALUES (1, '甲班', 0, '二车间甲班'), (2, '乙班', 2, '二车间乙班'), (3, '丙班', 4, '二车间丙班'), (4, '丁班', 6, '二车间丁班'), (5, '戊班', 8, '二车间戊班');

CREATE TABLE Round5 (No INTEGER, Info TEXT);
INSERT INTO Round5 VALUES (0, '上班'), (1, '上班'), (2, '上班'), (3, '上班'), (4, '上班'), (5, '休息'), (6, '休息');
CREATE TABLE Class5 (No INTEGER, Name TEXT, "Begin" INTEGER, Info TEXT);
INSERT INTO Class5 VALUES (1, '常白班', 0, '机关科室');

CREATE TABLE Favorite (ID INTEGER PRIMARY KEY AUTOINCREMENT, Name TEXT, "Rule" INTEGER, "Begin" DATETIME, "End" DATETIME);
