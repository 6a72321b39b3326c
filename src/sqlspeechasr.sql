-- The database sqlspeechasr: its tables and the plainest data that lets every part of the program
-- show a result. Web addresses point at this machine.
CREATE TABLE software (title VARCHAR(100), adress VARCHAR(255), ad1 VARCHAR(255), ad2 VARCHAR(255), ad3 VARCHAR(255),
  ad4 VARCHAR(255), ad5 VARCHAR(255), ad6 VARCHAR(255), weburl VARCHAR(255), vikiweb VARCHAR(255));
CREATE TABLE chineseask (questions VARCHAR(255), answers TEXT);
CREATE TABLE pintabel (chinese VARCHAR(255), pin VARCHAR(20));
CREATE TABLE doubelwords (chinese VARCHAR(50), pin VARCHAR(100));
CREATE TABLE arts (title VARCHAR(100), content TEXT);
CREATE TABLE city (cityname VARCHAR(50));
CREATE TABLE changelang (city VARCHAR(50), mywords VARCHAR(255), Mandarn VARCHAR(255));
CREATE TABLE users (usersays TEXT);

INSERT INTO software VALUES ('软件版本1.0', 'http://127.0.0.1/', 'http://127.0.0.1/ad1.swf', 'http://127.0.0.1/ad2.swf',
  'http://127.0.0.1/ad3.swf', 'http://127.0.0.1/ad4.swf', 'http://127.0.0.1/ad5.swf', 'http://127.0.0.1/ad6.swf',
  'http://127.0.0.1/search?q=', 'http://127.0.0.1/');
INSERT INTO chineseask VALUES ('什么是普通话', '普通话是以北京语音为标准音的现代汉语。'), ('你叫什么名字', '我叫VIKI。');
INSERT INTO pintabel VALUES ('你拟', 'nǐ'), ('好郝', 'hǎo'), ('中忠钟', 'zhōng'), ('国', 'guó'), ('北', 'běi'),
  ('京经', 'jīng'), ('上', 'shàng'), ('海', 'hǎi'), ('朋', 'péng'), ('友有', 'yǒu'), ('谢', 'xiè'), ('再在', 'zài'),
  ('见', 'jiàn'), ('学', 'xué'), ('生声', 'shēng'), ('普', 'pǔ'), ('通', 'tōng'), ('话画', 'huà');
INSERT INTO doubelwords VALUES ('你好', ''), ('中国', ''), ('北京', ''), ('上海', ''), ('朋友', ''), ('再见', ''), ('学生', '');
INSERT INTO arts VALUES ('春天', '春天来了，花开了，小鸟在唱歌。'), ('我的家', '我的家在北京，家里有四口人，我们很快乐。');
INSERT INTO city VALUES ('四川'), ('广东'), ('上海');
INSERT INTO changelang VALUES ('四川', '巴适', '很舒服'), ('广东', '唔该', '谢谢'), ('上海', '侬好', '你好');
