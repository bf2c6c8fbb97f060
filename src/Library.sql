-- 图书馆数据库：程序第一次启动时由此建立Library.db
-- kind：0为工作人员，1为读者；station（状态一）：在馆或借出
create table tbUser (userid text primary key, name text not null, kind integer not null);
create table tbBook (bookid text primary key, bookname text not null, ISBN text not null, price real, author text not null, [time] text, remark text, station text not null default '在馆', station1 text);
create table tbBorrow (userid text not null references tbUser(userid), bookid text not null references tbBook(bookid), borrowtime text not null);

insert into tbUser values ('Admin', '管理员', 0);
insert into tbUser values ('T001', '王老师', 0);
insert into tbUser values ('U001', '张三', 1);
insert into tbUser values ('U002', '李四', 1);
insert into tbUser values ('U003', '赵六', 1);

insert into tbBook values ('1001', '数据库系统概论', '9787040406641', 42.0, '王珊', '2014', '教材', '在馆', '正常');
insert into tbBook values ('1002', 'C程序设计', '9787302481447', 39.5, '谭浩强', '2017', '教材', '借出', '正常');
insert into tbBook values ('1003', '数据结构', '9787302147510', 35.0, '严蔚敏', '2007', '', '在馆', '正常');
insert into tbBook values ('1004', 'Visual Basic程序设计', '9787040394924', 33.0, '龚沛曾', '2013', '', '在馆', '正常');
insert into tbBook values ('1005', 'Don''t Make Me Think', '9780321965516', 45.0, 'Steve Krug', '2014', '外文书', '借出', '正常');
insert into tbBook values ('1006', '数据库原理及应用', '9787115327864', 39.8, '陈志泊', '2014', '', '在馆', '正常');

insert into tbBorrow values ('U001', '1002', '2026-12-01 09:30:00');
insert into tbBorrow values ('T001', '1005', '2026-12-03 14:00:00');
