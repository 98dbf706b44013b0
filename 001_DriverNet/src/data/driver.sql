-- The program's database (data/driver.mdb) as SQLite: the build runs "sqlite3 driver.mdb < driver.sql".
-- Tables and views follow what the code reads and writes; flags are numbers 0/1.
-- Blobs: School.InfoData and Category.Content of Type 0 are zip archives holding one .htm page
-- (the "rar" stand-in extracts them), Type 1 content is the .htm page itself.
BEGIN TRANSACTION;

CREATE TABLE School (Name TEXT NOT NULL, Address TEXT, Tel TEXT, Fax TEXT, InfoName TEXT, InfoData BLOB, ID INTEGER PRIMARY KEY);
INSERT INTO School VALUES ('【才饮软件工作室】', '示例路1号', '0000-0000000', '0000-0000001', 'school.htm', X'504B030414000000080000002138EE824752BF000000F60000000A0000007363686F6F6C2E68746DB3C928C9CDB1B3C9484D4CB1B3C94D2D495448CE482C2A4E2DB1552A2D49D3B550B2B329C92CC949B57BB972DFB3050B9FAF6B78B2BBDB461F2266A30FD197949F520934C3184D1150C0A6C0EE71C384679DBD2F97AE7BB177FD93DDDB9E6E5FFA64EF9CA7EB963C6E98F87CC9AE27FBBA219A1E3734D9E81780343C9DB3E1E9DC86F77B6641A45F6C5F6FF8B47F3B50FEF994AD2FD6CF054A180081AE010420F43D9BB3E6E5C2AD4F76EC82E87BDAD6FA74DD4E98B43EC48DFA60EF720100504B0102140314000000080000002138EE824752BF000000F60000000A00000000000000000000008001000000007363686F6F6C2E68746D504B0506000000000100010038000000E70000000000', 1);

CREATE TABLE Setting (SetID INTEGER PRIMARY KEY, Description TEXT, SetValue TEXT);
INSERT INTO Setting VALUES (1, '练习只出选定章节的题', '0');
INSERT INTO Setting VALUES (2, '答对后自动下一题', '1');
INSERT INTO Setting VALUES (3, '答错的题记入有的放矢', '1');
INSERT INTO Setting VALUES (4, '自动翻页间隔(秒)', '8');

CREATE TABLE CarCatagory (ID INTEGER PRIMARY KEY, Name TEXT NOT NULL, Caption TEXT, Used INTEGER NOT NULL DEFAULT 0);
INSERT INTO CarCatagory VALUES (0, 'A1', '大型客车', 0);
INSERT INTO CarCatagory VALUES (1, 'A2', '牵引车', 0);
INSERT INTO CarCatagory VALUES (2, 'A3', '城市公交车', 0);
INSERT INTO CarCatagory VALUES (3, 'B1', '中型客车', 0);
INSERT INTO CarCatagory VALUES (4, 'B2', '大型货车', 0);
INSERT INTO CarCatagory VALUES (5, 'C1', '小型汽车', 1);
INSERT INTO CarCatagory VALUES (6, 'C2', '小型自动挡汽车', 0);
INSERT INTO CarCatagory VALUES (7, 'C3', '低速载货汽车', 0);
INSERT INTO CarCatagory VALUES (8, 'C4', '三轮汽车', 0);
INSERT INTO CarCatagory VALUES (9, 'D', '普通三轮摩托车', 0);
INSERT INTO CarCatagory VALUES (10, 'E', '普通二轮摩托车', 0);
INSERT INTO CarCatagory VALUES (11, 'F', '轻便摩托车', 0);
INSERT INTO CarCatagory VALUES (12, 'M', '轮式自行机械车', 0);
INSERT INTO CarCatagory VALUES (13, 'N', '无轨电车', 0);
INSERT INTO CarCatagory VALUES (14, 'P', '有轨电车', 0);

CREATE TABLE Chapter (Chapter INTEGER PRIMARY KEY, Title TEXT);
INSERT INTO Chapter VALUES (1, '第一章 法规');
INSERT INTO Chapter VALUES (2, '第二章 信号');
INSERT INTO Chapter VALUES (3, '第三章 安全');
INSERT INTO Chapter VALUES (4, '第四章 操作');
CREATE TABLE Verdict (Verdict INTEGER PRIMARY KEY, Title TEXT);
INSERT INTO Verdict VALUES (1, '选择题');
INSERT INTO Verdict VALUES (-1, '判断题');

CREATE TABLE QA (ID INTEGER PRIMARY KEY AUTOINCREMENT, NoID INTEGER, Serial TEXT, Question TEXT, Ans1 TEXT, Ans2 TEXT, Ans3 TEXT, Ans INTEGER,
  BMP TEXT, Pic BLOB, Chapter INTEGER, Type TEXT, Verdict INTEGER, Explain TEXT, FirstRight INTEGER DEFAULT 0, Exercise INTEGER DEFAULT 1);
-- 130 sample questions made here: 1-80 for every class, 81-120 for C1/C2, 121-130 for D/E/F; every third one
-- a true/false question (Verdict -1, two answers, Ans3 NULL); 1-3 have an explanation page in Pic1.
INSERT INTO QA (ID, NoID, Serial, Question, Ans1, Ans2, Ans3, Ans, Chapter, Type, Verdict, Explain, FirstRight, Exercise)
WITH RECURSIVE n(x) AS (SELECT 1 UNION ALL SELECT x + 1 FROM n WHERE x < 130),
  t(k, topic) AS (VALUES (0, '路口'), (1, '灯光'), (2, '车速'), (3, '停车'), (4, '让行'), (5, '安全带'))
SELECT x, x, printf('S%04d', x),
  CASE WHEN x % 3 = 0 THEN printf('题目%d：示例判断题，关于%s的这个说法是对的。', x, topic)
       ELSE printf('题目%d：示例选择题，关于%s，哪一项是对的？', x, topic) END,
  CASE WHEN x % 3 = 0 THEN '正确' ELSE '说法甲' END, CASE WHEN x % 3 = 0 THEN '错误' ELSE '说法乙' END,
  CASE WHEN x % 3 = 0 THEN NULL ELSE '说法丙' END, CASE WHEN x % 3 = 0 THEN 2 - x % 2 ELSE x % 5 % 3 + 1 END,
  (x - 1) % 4 + 1, CASE WHEN x <= 80 THEN 'A1A2A3B1B2C1C2C3C4DEFMNP' WHEN x <= 120 THEN 'C1C2' ELSE 'DEF' END,
  CASE WHEN x % 3 = 0 THEN -1 ELSE 1 END, CASE WHEN x <= 3 THEN 'e' || x || '.htm' END, 0, 1
FROM n JOIN t ON t.k = x % 6 ORDER BY x;

-- One view per licence class (SQA<CarCatagory.ID>): the questions whose Type holds its code.
CREATE VIEW SQA0 AS SELECT ID, NoID, Chapter, Verdict, Exercise, Type FROM QA WHERE instr(Type, 'A1') > 0 ORDER BY ID;
CREATE VIEW SQA1 AS SELECT ID, NoID, Chapter, Verdict, Exercise, Type FROM QA WHERE instr(Type, 'A2') > 0 ORDER BY ID;
CREATE VIEW SQA2 AS SELECT ID, NoID, Chapter, Verdict, Exercise, Type FROM QA WHERE instr(Type, 'A3') > 0 ORDER BY ID;
CREATE VIEW SQA3 AS SELECT ID, NoID, Chapter, Verdict, Exercise, Type FROM QA WHERE instr(Type, 'B1') > 0 ORDER BY ID;
CREATE VIEW SQA4 AS SELECT ID, NoID, Chapter, Verdict, Exercise, Type FROM QA WHERE instr(Type, 'B2') > 0 ORDER BY ID;
CREATE VIEW SQA5 AS SELECT ID, NoID, Chapter, Verdict, Exercise, Type FROM QA WHERE instr(Type, 'C1') > 0 ORDER BY ID;
CREATE VIEW SQA6 AS SELECT ID, NoID, Chapter, Verdict, Exercise, Type FROM QA WHERE instr(Type, 'C2') > 0 ORDER BY ID;
CREATE VIEW SQA7 AS SELECT ID, NoID, Chapter, Verdict, Exercise, Type FROM QA WHERE instr(Type, 'C3') > 0 ORDER BY ID;
CREATE VIEW SQA8 AS SELECT ID, NoID, Chapter, Verdict, Exercise, Type FROM QA WHERE instr(Type, 'C4') > 0 ORDER BY ID;
CREATE VIEW SQA9 AS SELECT ID, NoID, Chapter, Verdict, Exercise, Type FROM QA WHERE instr(Type, 'D') > 0 ORDER BY ID;
CREATE VIEW SQA10 AS SELECT ID, NoID, Chapter, Verdict, Exercise, Type FROM QA WHERE instr(Type, 'E') > 0 ORDER BY ID;
CREATE VIEW SQA11 AS SELECT ID, NoID, Chapter, Verdict, Exercise, Type FROM QA WHERE instr(Type, 'F') > 0 ORDER BY ID;
CREATE VIEW SQA12 AS SELECT ID, NoID, Chapter, Verdict, Exercise, Type FROM QA WHERE instr(Type, 'M') > 0 ORDER BY ID;
CREATE VIEW SQA13 AS SELECT ID, NoID, Chapter, Verdict, Exercise, Type FROM QA WHERE instr(Type, 'N') > 0 ORDER BY ID;
CREATE VIEW SQA14 AS SELECT ID, NoID, Chapter, Verdict, Exercise, Type FROM QA WHERE instr(Type, 'P') > 0 ORDER BY ID;

-- Chapter and verdict pairs under signed IDs (Chapter*Verdict): SomeOne those holding questions, with
-- their practice flag; SomeOne2 every pair.
CREATE VIEW SomeOne AS SELECT QA.Chapter*QA.Verdict AS ID, Chapter.Title || '(' || Verdict.Title || ')' AS Caption, MAX(QA.Exercise) AS Exercise
  FROM (Chapter INNER JOIN QA ON Chapter.Chapter = QA.Chapter) INNER JOIN Verdict ON QA.Verdict = Verdict.Verdict
  GROUP BY QA.Chapter, QA.Verdict ORDER BY QA.Chapter, QA.Verdict DESC;
CREATE VIEW SomeOne2 AS SELECT Chapter.Chapter*Verdict.Verdict AS ID, Chapter.Title || '(' || Verdict.Title || ')' AS Caption
  FROM Chapter, Verdict ORDER BY Chapter.Chapter, Verdict.Verdict DESC;

CREATE TABLE Aim (Aim INTEGER PRIMARY KEY);
CREATE TABLE [From] (ID INTEGER NOT NULL);
INSERT INTO [From] VALUES (1);
CREATE TABLE ExamResult (ID INTEGER PRIMARY KEY, OrigID INTEGER, NoId INTEGER, Caption TEXT, Result INTEGER);
CREATE TABLE AnsInput (IntRow TEXT, A TEXT, B TEXT, C TEXT, D TEXT, E TEXT, F TEXT, G TEXT, H TEXT, I TEXT, J TEXT, K TEXT, L TEXT, M TEXT, N TEXT, O TEXT, P TEXT, Q TEXT, R TEXT, S TEXT, T TEXT);
INSERT INTO AnsInput (IntRow) VALUES ('1-20');
INSERT INTO AnsInput (IntRow) VALUES ('21-40');
INSERT INTO AnsInput (IntRow) VALUES ('41-60');
INSERT INTO AnsInput (IntRow) VALUES ('61-80');
INSERT INTO AnsInput (IntRow) VALUES ('81-100');

-- The navigation tree: groups at Depth 0, items under them; Category picks the window an item opens.
CREATE TABLE Category (ID INTEGER PRIMARY KEY AUTOINCREMENT, Caption TEXT, Category INTEGER DEFAULT 0, Parent INTEGER DEFAULT 0,
  Depth INTEGER DEFAULT 0, "Index" INTEGER DEFAULT 0, HasChilds INTEGER DEFAULT 0, Type INTEGER DEFAULT 1, FileName TEXT,
  Content BLOB, Description TEXT, Disable INTEGER DEFAULT 0, Icon TEXT, Name TEXT);
INSERT INTO Category (ID, Caption, Category, Parent, Depth, "Index", HasChilds, Type, FileName, Content, Description, Disable, Icon) VALUES (1, '学习资料', 0, 0, 0, 1, 1, 1, NULL, NULL, '学习资料', 0, NULL);
INSERT INTO Category (ID, Caption, Category, Parent, Depth, "Index", HasChilds, Type, FileName, Content, Description, Disable, Icon) VALUES (2, '练习与考试', 0, 0, 0, 2, 1, 1, NULL, NULL, '练习与考试', 0, NULL);
INSERT INTO Category (ID, Caption, Category, Parent, Depth, "Index", HasChilds, Type, FileName, Content, Description, Disable, Icon) VALUES (3, '系统管理', 0, 0, 0, 3, 1, 1, NULL, NULL, '系统管理', 0, NULL);
INSERT INTO Category (ID, Caption, Category, Parent, Depth, "Index", HasChilds, Type, FileName, Content, Description, Disable, Icon) VALUES (4, '备用栏目', 0, 0, 0, 4, 0, 1, NULL, NULL, '停用的栏目', 1, NULL);
INSERT INTO Category (ID, Caption, Category, Parent, Depth, "Index", HasChilds, Type, FileName, Content, Description, Disable, Icon) VALUES (10, '驾校简介', 0, 1, 1, 1, 0, 1, 'intro.htm', X'3C68746D6C3E3C686561643E3C6D65746120636861727365743D227574662D38223E3C7469746C653EE9A9BEE6A0A1E7AE80E4BB8B3C2F7469746C653E3C2F686561643E3C626F64793E3C68333EE9A9BEE6A0A1E7AE80E4BB8B3C2F68333E3C703EE8BF99E9878CE4BB8BE7BB8DE9A9BEE6A0A1E79A84E8AFBEE7A88BE5928CE68AA5E5908DE696B9E6B395E380823C2F703E3C703EE69CACE9A1B5E4B8BAE7A4BAE4BE8BE58685E5AEB9E380823C2F703E3C2F626F64793E3C2F68746D6C3E0A', '驾校的简单介绍', 0, 'book.png');
INSERT INTO Category (ID, Caption, Category, Parent, Depth, "Index", HasChilds, Type, FileName, Content, Description, Disable, Icon) VALUES (11, '学车须知', 0, 1, 1, 2, 0, 0, 'notice.htm', X'504B0304140000000800000021388AE9F25494000000B50000000A0000006E6F746963652E68746DB3C928C9CDB1B3C9484D4CB1B3C94D2D495448CE482C2A4E2DB1552A2D49D3B550B2B329C92CC949B57BBA76D98BBDCB5E2EDCFD7CFE521B7D88988D3E445F527E4A25D00C63344540019B02BB675D4B9F4EE87D367DDBD31DCB9E2EDDFB62D7EA27BBF7BE58DFF8B8A1C946BF00ACA2A71324DDDFF4B46BC1D3F93B5FAC5BFB7452CF8B86E617EBA7C214E943ACD007BB960B00504B01021403140000000800000021388AE9F25494000000B50000000A00000000000000000000008001000000006E6F746963652E68746D504B0506000000000100010038000000BC0000000000', '报名和学车的注意事项', 0, 'book.png');
INSERT INTO Category (ID, Caption, Category, Parent, Depth, "Index", HasChilds, Type, FileName, Content, Description, Disable, Icon) VALUES (12, '驾驶常识', 0, 1, 1, 3, 1, 1, 'tips.htm', NULL, '分节的驾驶常识', 0, 'book.png');
INSERT INTO Category (ID, Caption, Category, Parent, Depth, "Index", HasChilds, Type, FileName, Content, Description, Disable, Icon) VALUES (13, '视频讲座', 100, 1, 1, 4, 0, 1, 'avseq04.rmvb', NULL, '光盘上的视频讲座', 0, 'video.png');
INSERT INTO Category (ID, Caption, Category, Parent, Depth, "Index", HasChilds, Type, FileName, Content, Description, Disable, Icon) VALUES (20, '随机练习', 1, 2, 1, 1, 0, 1, NULL, NULL, '随机出题练习', 0, 'practice.png');
INSERT INTO Category (ID, Caption, Category, Parent, Depth, "Index", HasChilds, Type, FileName, Content, Description, Disable, Icon) VALUES (21, '顺序练习', 2, 2, 1, 2, 0, 1, NULL, NULL, '按顺序出题练习', 0, 'practice.png');
INSERT INTO Category (ID, Caption, Category, Parent, Depth, "Index", HasChilds, Type, FileName, Content, Description, Disable, Icon) VALUES (22, '有的放矢', 3, 2, 1, 3, 0, 1, NULL, NULL, '练习做错过的题', 0, 'practice.png');
INSERT INTO Category (ID, Caption, Category, Parent, Depth, "Index", HasChilds, Type, FileName, Content, Description, Disable, Icon) VALUES (23, '随机浏览', 6, 2, 1, 4, 0, 1, NULL, NULL, '随机浏览题目', 0, 'practice.png');
INSERT INTO Category (ID, Caption, Category, Parent, Depth, "Index", HasChilds, Type, FileName, Content, Description, Disable, Icon) VALUES (24, '顺序浏览', 7, 2, 1, 5, 0, 1, NULL, NULL, '按顺序浏览题目', 0, 'practice.png');
INSERT INTO Category (ID, Caption, Category, Parent, Depth, "Index", HasChilds, Type, FileName, Content, Description, Disable, Icon) VALUES (25, '模拟考试', 4, 2, 1, 6, 0, 1, NULL, NULL, '100题，45分钟，90分及格', 0, 'exam.png');
INSERT INTO Category (ID, Caption, Category, Parent, Depth, "Index", HasChilds, Type, FileName, Content, Description, Disable, Icon) VALUES (26, '题目查找', 8, 2, 1, 7, 0, 1, NULL, NULL, '按文字查找题目', 0, 'find.png');
INSERT INTO Category (ID, Caption, Category, Parent, Depth, "Index", HasChilds, Type, FileName, Content, Description, Disable, Icon) VALUES (30, '题库维护', 5, 3, 1, 1, 0, 1, NULL, NULL, '设置、章节和题目维护', 0, 'manage.png');
INSERT INTO Category (ID, Caption, Category, Parent, Depth, "Index", HasChilds, Type, FileName, Content, Description, Disable, Icon) VALUES (31, '驾校信息修改', 201, 3, 1, 2, 0, 1, NULL, NULL, '修改驾校信息', 0, 'manage.png');
INSERT INTO Category (ID, Caption, Category, Parent, Depth, "Index", HasChilds, Type, FileName, Content, Description, Disable, Icon) VALUES (32, '学习目录维护', 202, 3, 1, 3, 0, 1, NULL, NULL, '修改导航目录', 0, 'manage.png');
INSERT INTO Category (ID, Caption, Category, Parent, Depth, "Index", HasChilds, Type, FileName, Content, Description, Disable, Icon) VALUES (40, '第一节 出车前检查', 0, 12, 2, 1, 0, 1, 'tips1.htm', X'3C68746D6C3E3C686561643E3C6D65746120636861727365743D227574662D38223E3C7469746C653EE587BAE8BDA6E5898DE6A380E69FA53C2F7469746C653E3C2F686561643E3C626F64793E3C68333EE587BAE8BDA6E5898DE6A380E69FA53C2F68333E3C703EE79C8BE8BDAEE8838EEFBC8CE79C8BE781AFE58589EFBC8CE79C8BE6B2B9E9878FE380823C2F703E3C2F626F64793E3C2F68746D6C3E0A', '第一节', 0, NULL);
INSERT INTO Category (ID, Caption, Category, Parent, Depth, "Index", HasChilds, Type, FileName, Content, Description, Disable, Icon) VALUES (41, '第二节 起步与停车', 0, 12, 2, 2, 0, 0, 'tips2.htm', X'504B030414000000080000002138D343621985000000AB0000000900000074697073322E68746DB3C928C9CDB1B3C9484D4CB1B3C94D2D495448CE482C2A4E2DB1552A2D49D3B550B2B329C92CC949B57BB175FBB3B54B9FECE87BDA38E7C5DE6536FA10611B7D88D6A4FC944AA031C698EA8062360550E1A79DBDCFE7743F9DD0F76279DBCBA973DEEFE981A8028A3CEBEE7CBA74EFB3CEEEA71D3B1F3734D9E81700CD8698AA0F76231700504B0102140314000000080000002138D343621985000000AB00000009000000000000000000000080010000000074697073322E68746D504B0506000000000100010037000000AC0000000000', '第二节', 0, NULL);

COMMIT;
