-- The head-office stand-in's database (HeadOfficeServer): run once a line at each start.
-- Items: sc0 (store items with stock dssl), zsp0 (head-office items, store ALL_), tmz (extra barcodes).
create table sc0 (no1 text, spno text, bz text, longmc text, spgg text, dw text, flno text, flno2 text, gz text, mrcs text, lsj numeric, pfj numeric, hyj numeric, jhj numeric, psj numeric, dssl numeric);
create table zsp0 (no1 text, spno text, bz text, longmc text, spgg text, dw text, flno text, flno2 text, gz text, mrcs text, lsj numeric, pfj numeric, hyj numeric, jhj numeric, psj numeric, dssl numeric);
create table tmz (bz text, spno text);
insert into sc0 values ('0001','100001','6901234567890','可口可乐','330ml','瓶','01','0101','','饮料公司',3.5,3,3.2,2.1,2.5,120);
insert into sc0 values ('0001','100002','6902345678901','雪碧','330ml','瓶','01','0101','','饮料公司',3.5,3,3.2,2.1,2.5,80);
insert into sc0 values ('0001','100003','6904567890123','农夫山泉','550ml','瓶','01','0102','','饮料公司',2,1.6,1.8,1,1.3,300);
insert into sc0 values ('0001','200001','6903456789012','红烧牛肉面','105g','袋','02','0201','','食品公司',4.5,4,4.2,3,3.4,60);
insert into sc0 values ('0001','200002','6905678901234','原味薯片','70g','袋','02','0201','','食品公司',7.5,6.5,7,5,5.6,45);
insert into sc0 values ('0001','200003','6906789012345','牛奶巧克力','43g','块','02','0202','','食品公司',9.9,8.5,9.5,6.5,7.2,30);
insert into sc0 values ('0001','300001','2000001','苹果','散装','kg','03','0301','','果蔬公司',8.8,7.5,8.5,5,6,50);
insert into zsp0 select 'ALL_',spno,bz,longmc,spgg,dw,flno,flno2,gz,mrcs,lsj,pfj,hyj,jhj,psj,dssl from sc0 where no1='0001';
insert into tmz values ('16901234567899','100001');
-- Settings and notices: Gmpara Online_Url (Para1..Para5, @SC@ @SKJ@ @SKY@ @DATE@ are filled in by the till).
create table Gmpara (id text, Para1 text, Para2 text, Para3 text, Para4 text, Para5 text);
insert into Gmpara values ('Online_Url','http://127.0.0.1:18081/web/order?sc=@SC@&skj=@SKJ@','http://127.0.0.1:18081/web/stock?sc=@SC@','http://127.0.0.1:18081/web/report?sc=@SC@&date=@DATE@','http://127.0.0.1:18081/web/member?sc=@SC@&sky=@SKY@','http://127.0.0.1:18081/web/notice?sc=@SC@&skj=@SKJ@');
create table notifymessage (id text, title text, ms text, targettype text, ctime text);
create table notifyaccept_w (id text, acceptuserid text, title text);
insert into notifymessage values ('N001','周末盘点通知','本周六 20:00 闭店盘点, 请提前整理货架.','TEXT','2024-05-01 08:00:00');
insert into notifymessage values ('N002','新品上架','http://127.0.0.1:18081/web/new?sc=@SC@','URL','2024-05-01 08:30:00');
insert into notifyaccept_w values ('N001','0001','周末盘点通知');
insert into notifyaccept_w values ('N002','0001','新品上架');
-- Stored procedures the till names with exec: their SQL, the values bound as @p0, @p1, ...
create table sysproc (name text, sql text);
insert into sysproc values ('deletenotifyaccept_w','delete from notifyaccept_w where acceptuserid=@p0 and id=@p1');
-- Front-end tasks (加载前端任务): a print task prints table Task_database_table where where_keyvalue (k=v,k=v).
create table task_job (id integer, no1 text, task_gm text, task_title text, task_desc text, Task_database_table text, where_keyvalue text, task_print_bz text, ctime text);
insert into task_job values (1,'0001','打印','饮料价签','打印饮料类商品的价签','sc0','no1=0001,flno=01','CXBQ','2024-05-01 09:00:00');
insert into task_job values (2,'0001','通知','整理货架','周六盘点前整理货架','','','','2024-05-01 09:10:00');
create table print_template (task_print_bz text, file_name text, content text);
insert into print_template values ('BJQ','标价签.frx','门店:{no1}  收款员:{sky}  日期:{xs_ny}' || char(10) || '[loop pcr]' || char(10) || '标价签申请单:{theme}' || char(10) || '[end]' || char(10) || '[loop pcr_mx]' || char(10) || '{longmc}  {spno}  条码:{tm}' || char(10) || '价格:{price}  张数:{print_num}' || char(10) || '[end]');
insert into print_template values ('CXBQ','饮料价签.frx','门店:{no1}  日期:{xs_ny}' || char(10) || '[loop sc0]' || char(10) || '{longmc} {spgg}/{dw}' || char(10) || '零售价:{lsj}  会员价:{hyj}' || char(10) || '[end]');
-- Price-label requests (标价签申请单) and their items.
create table pcr (id integer, no1 text, ny text, skj text, sky text, theme text, servertime text, print_count integer, task_print_bz text);
create table pcr_mx (id integer, pid integer, ny text, spno text, tm text, longmc text, price numeric, print_num numeric);
insert into pcr values (1,'0001','2024-05-01','01','0001','饮料调价','2024-05-01 10:00:00',0,'BJQ');
insert into pcr_mx values (1,1,'2024-05-01','100001','6901234567890','可口可乐',3.5,2);
insert into pcr_mx values (2,1,'2024-05-01','100003','6904567890123','农夫山泉',2,1);
-- Members (q_z Z own card, else a group card), their group's businesses, settlements and top-ups, vouchers, points gifts.
create table vipcard (mid text, mc text, dh text, je numeric, jf numeric, q_z text, ywgroup text, pass text);
create table vipyw (ywgroup text, name text);
create table vipjs (onlyid text, mid text, mode text, je numeric, jf numeric, ny text, no1 text, jqh text, lsh text, ctime text);
create table vou (code text, je numeric, state text, ny text, no1 text, lsh text);
create table jfdh (code text, mid text, jf numeric, gift text, state text);
insert into vipcard values ('8001','王小明','13800000001',500,1200,'Z','金卡','');
insert into vipcard values ('8002','李华','13800000002',20,80,'Z','普通卡','1234');
insert into vipcard values ('9001','示例公司','02000000000',3000,0,'Q','团体卡','');
insert into vipyw values ('金卡','会员价'), ('金卡','积分'), ('金卡','储值'), ('普通卡','积分'), ('团体卡','储值');
insert into vou values ('Q10001',20,'','','',''), ('Q10002',50,'','','','');
insert into jfdh values ('DH0001','8001',1000,'保温杯',''), ('DH0002','8002',500,'雨伞','');
-- Instant stock count: the days a store may count (pdplan), unapproved stock documents (wsh), the counted rows (pdinst).
create table pdplan (no1 text, ny text);
create table wsh (no1 text, spno text, sl numeric);
create table pdinst (ny text, bz text, no1 text, skj text, sky text, spno text, tm text, longmc text, spgg text, dw text, flno text, flno2 text, gz text, mrcs text, jhj numeric, lsj numeric, dssl numeric, pdsl numeric, sysl numeric, ctime text);
insert into pdplan values ('0001','2024-05-01');
insert into wsh values ('0001','200001',12);
