-- Seed of the hr_service stand-in: the login admin / admin123 (active), its role with every right, the company
-- settings row (dftvalue), the report list and the rows the forms need to start with.
insert into dept (code,dept,seq) values ('01','总经办',1);
insert into pos (code,seq,pos,epos) values ('01',1,'经理','Manager');
insert into employee (seqid,empid,workno,name,deptcode,poscode,retire,enterdate) values (1,'E0001','0001','系统管理员','01','01',0,'2024-01-01 00:00:00');
insert into role (seqid,code,seq,role,issuper) values (1,'01',1,'系统管理员',1);
insert into pw (username,password,empid,roleid,rolecode,canuse,istransferuser) values ('admin','admin123',1,1,'01',1,0);
insert into rightgroup (code,rightdescn,rightstr,seq) values
  ('01','人事管理','',1),
  ('0101','员工资料','emp',1),
  ('0102','职位设置','pos',2),
  ('0103','工资资料','basicsalary',3),
  ('0104','考勤资料','carddata',4),
  ('02','客户往来','',2),
  ('0201','客户资料','client',1),
  ('0202','区域设置','area',2),
  ('0203','应付账款','accpay',3),
  ('0204','应收账款','accrec',4),
  ('0205','收付款','recpay',5),
  ('0206','往来汇总','accsummary',6),
  ('0207','会计科目','acctype',7),
  ('0208','现金银行','bank',8),
  ('03','进销存','',3),
  ('0301','商品资料','inv',1),
  ('0302','商品类别','invtype',2),
  ('0303','商品成本','invcost',3),
  ('0304','客户报价','clientprice',4),
  ('0305','采购','po',5),
  ('0306','销售出货','ship',6),
  ('0307','出入库','strinout',7),
  ('0308','仓库设置','wrh',8),
  ('04','系统管理','',4),
  ('0401','用户管理','user',1),
  ('0402','角色权限','role',2);
insert into rightgroup_role (code,rolecode,rightdescn,rightstr,seq) select code,'01',rightdescn,rightstr,seq from rightgroup;
insert into rolerights (roleid,rightstr,rightdescn,rightid,isview,isedit,isdel,isprint,isapprove,isreapprove) values
  (1,'emp','员工资料','0101',1,1,1,1,1,1),
  (1,'pos','职位设置','0102',1,1,1,1,1,1),
  (1,'basicsalary','工资资料','0103',1,1,1,1,1,1),
  (1,'carddata','考勤资料','0104',1,1,1,1,1,1),
  (1,'client','客户资料','0201',1,1,1,1,1,1),
  (1,'area','区域设置','0202',1,1,1,1,1,1),
  (1,'accpay','应付账款','0203',1,1,1,1,1,1),
  (1,'accrec','应收账款','0204',1,1,1,1,1,1),
  (1,'recpay','收付款','0205',1,1,1,1,1,1),
  (1,'accsummary','往来汇总','0206',1,1,1,1,1,1),
  (1,'acctype','会计科目','0207',1,1,1,1,1,1),
  (1,'bank','现金银行','0208',1,1,1,1,1,1),
  (1,'inv','商品资料','0301',1,1,1,1,1,1),
  (1,'invtype','商品类别','0302',1,1,1,1,1,1),
  (1,'invcost','商品成本','0303',1,1,1,1,1,1),
  (1,'clientprice','客户报价','0304',1,1,1,1,1,1),
  (1,'po','采购','0305',1,1,1,1,1,1),
  (1,'ship','销售出货','0306',1,1,1,1,1,1),
  (1,'strinout','出入库','0307',1,1,1,1,1,1),
  (1,'wrh','仓库设置','0308',1,1,1,1,1,1),
  (1,'user','用户管理','0401',1,1,1,1,1,1),
  (1,'role','角色权限','0402',1,1,1,1,1,1);
insert into dftvalue (coname,ot1,ot2,ot3,dotlen,pricedotlen,amtdotlen,chkdotlen,saldotlen,reportpath,rptfooter,cycletime,isnormal,hidenormal,
  leave_a,leave_b,leave_c,subadd_a,issue_a,card1name,basicsalary1name,basicsalary2name,coin,paymode)
  values ('示例公司','平时加班','周末加班','节日加班',2,2,2,1,2,'report\','示例公司 人事部',5,1,0,
  '事假','病假','婚假','津贴','扣款','工卡','基本工资','岗位工资','人民币','现金');
insert into ReportFiles (fmName,RptName,seq) values
  ('accclient','accclient.rpt',1),
  ('accclienthis','accclienthis.rpt',1),
  ('bank','bank.rpt',1),
  ('cardcnt','cardcnt.rpt',1),
  ('checkin','checkin.rpt',1),
  ('checkinc','checkinc.rpt',1),
  ('client','client.rpt',1),
  ('clientprice','clientprice.rpt',1),
  ('ecard','ecard.rpt',1),
  ('emp','emp.rpt',1),
  ('emp_train','emp_train.rpt',1),
  ('empvacant','empvacant.rpt',1),
  ('monthlyacc','monthlyacc.rpt',1),
  ('monthlyonhand','monthlyonhand.rpt',1),
  ('retire','retire.rpt',1),
  ('salary','salary.rpt',1),
  ('salaryc','salaryc.rpt',1),
  ('ship','ship.rpt',1),
  ('summary','summary.rpt',1);
insert into acctype (code,typeid,type) values ('01','1','资产'),('02','2','负债'),('03','3','权益'),('04','4','成本'),('05','5','收入'),('06','6','费用');
insert into saltype (saltype) values ('月薪'),('计时');
-- The client's versions and their files (served from update/<ver>/); hr.exe is 1.0.0.
insert into softversion (softwareid,ver,filename) values ('hr_version001','1.0.0','readme.txt'),('hr_version001','1.0.1','readme.txt'),('hr_version001','1.0.1','whatsnew.txt');
insert into area (code,seq,area) values ('01',1,'本地');
insert into clienttype (code,type) values ('01','经销商'),('02','零售商');
-- The fields that advanced search (frmCustSearch) and custom views (frmCustView) offer per list id, as the lists' tables are aliased.
insert into fieldlist (viewtable,fieldname,fielddescn,seq) values
  ('accclient','A.code','客户编号',1),('accclient','A.shortname','客户名称',2),('accclient','A.ticketno','单号',3),('accclient','A.accdate','发生日期',4),('accclient','A.descn','摘要内容',5),('accclient','A.accpay','应付',6),('accclient','A.accpayed','已付',7),('accclient','A.accrec','应收',8),('accclient','A.accreced','已收',9),('accclient','A.coin','币种',10),('accclient','A.paymode','结算方式',11),
  ('accclienthis','A.accdate','发生日期',1),('accclienthis','A.formnumber','凭证单号',2),('accclienthis','A.accpay','应付金额',3),('accclienthis','A.accrec','应收金额',4),('accclienthis','A.insuamount','对充金额',5),('accclienthis','A.code','客户编号',6),('accclienthis','B.shortname','往来客户',7),('accclienthis','A.accuser','操作员',8),('accclienthis','A.remk','备注',9),
  ('accsummary','A.summid','编号',1),('accsummary','A.summary','摘要内容',2),('accsummary','B.type','对应科目',3),
  ('bank','A.banktype','账号类别',1),('bank','A.bankname','账号名称',2),('bank','A.fullname','全称',3),('bank','A.billno','银行账号',4),('bank','A.createdate','开户日期',5),('bank','A.baseamount','开户金额',6),('bank','A.amount','余额',7),
  ('checkin','A.name','姓名',1),('checkin','A.workno','工号',2),('checkin','A.saltype','薪类',3),('checkin','A.workday','出勤',4),('checkin','A.weekday','周末',5),('checkin','A.ot15','平时加班',6),('checkin','A.ot20','周末加班',7),('checkin','A.ot30','节日加班',8),('checkin','A.leave','事假',9),('checkin','A.sickleave','病假',10),('checkin','A.absenteeism','旷工',11),('checkin','A.chkremk','备注',12),
  ('salary','A.name','姓名',1),('salary','A.workno','工号',2),('salary','A.saltype','薪类',3),('salary','A.workday','出勤',4),('salary','A.basicsalaryA','基本工资',5),('salary','A.basicsalaryB','岗位工资',6),('salary','A.nightbonus','夜班津贴',7),('salary','A.meatbonus','餐费津贴',8),('salary','A.diligence','全勤奖',9),('salary','A.insure','保险',10),('salary','A.bankno','银行账号',11),('salary','A.salremk','备注',12),
  ('client','A.code','客户编号',1),('client','A.shortname','客户名称',2),('client','A.coname','公司名称',3),('client','A.address','地址',4),('client','A.contact','联系人',5),('client','A.tel','联系电话',6),('client','A.phone','手机',7),('client','A.faxno','传真',8),('client','B.area','区域',9),
  ('ecard','B.workno','工号',1),('ecard','B.name','姓名',2),('ecard','C.dept','部门',3),('ecard','A.cardtime','刷卡日期',4),('ecard','A.isadd','补刷卡',5),('ecard','A.idatetime','补卡时间',6),
  ('emp','B.dept','部门',1),('emp','A.workno','工号',2),('emp','A.name','姓名',3),('emp','C.pos','职位',4),('emp','A.comstart','合同起始期',5),('emp','A.comstop','合同结束期',6),('emp','A.comlimit','合同期限',7),('emp','A.enterdate','入职日期',8),('emp','A.degree','学历',9),('emp','A.native','籍贯',10),
  ('employee','A.workno','工号',1),('employee','A.name','姓名',2),('employee','B.dept','部门',3),('employee','C.pos','职位',4),('employee','A.icid','IC卡号',5),('employee','A.cardno','卡号',6),
  ('empvacant','A.reqdate','招聘日期',1),('empvacant','A.name','姓名',2),('empvacant','A.sex','性别',3),('empvacant','A.wed','婚否',4),('empvacant','A.clan','民族',5),('empvacant','A.native','籍贯',6),('empvacant','A.degree','最高学历',7),('empvacant','A.reqpos','申请职位',8),('empvacant','A.reqsalary','要求薪金',9),('empvacant','A.tel','联系电话',10),('empvacant','A.phone','手机',11),('empvacant','A.status','录用情况',12),('empvacant','A.address','常住地址',13),
  ('emp_train','A.descn','培训内容',1),('emp_train','A.startdate','起始日期',2),('emp_train','A.enddate','结束日期',3),('emp_train','A.orgain','培训机构',4),('emp_train','A.result','培训结果',5),('emp_train','A.permit','证书',6),('emp_train','A.trainuser','培训人员',7),('emp_train','A.appuser','审核人',8),
  ('invcost','A.itemno','商品编号',1),('invcost','B.descn','商品名称',2),('invcost','A.unit','单位',3),('invcost','A.price','成本价',4),('invcost','A.lastprice','批发价',5),('invcost','A.nowprice','最新进货价',6),('invcost','C.type','商品类别',7),
  ('monthlyacc','A.period','结存年月',1),('monthlyacc','A.itemno','商品编号',2),('monthlyacc','B.descn','商品名称',3),('monthlyacc','B.norm','规格',4),('monthlyacc','A.unit','单位',5),('monthlyacc','A.prevonhandqty','上月结余',6),('monthlyacc','A.onhandqty','当月结存',7),('monthlyacc','A.purqty','采购数量',8),('monthlyacc','A.shipqty','送货数量',9),
  ('stronhand','A.itemno','商品编号',1),('stronhand','B.descn','商品名称',2),('stronhand','B.norm','规格',3),('stronhand','A.unit','单位',4),('stronhand','C.wrh','仓库',5),('stronhand','A.recqty','库存数量',6),('stronhand','D.type','商品类别',7),
  ('ship','A.shipno','送货单号',1),('ship','A.shipdate','送货日期',2),('ship','A.code','客户编号',3),('ship','E.shortname','客户名称',4),('ship','B.itemno','商品编号',5),('ship','C.descn','商品名称',6),('ship','B.qty','数量',7),('ship','B.price','单价',8),('ship','D.type','商品类别',9);
-- Stock to start with: brands, the warehouse (also the default one of new notes), clients, categories and products,
-- their opening stock on hand and its stock-in movements.
insert into brand (code,brand) values ('01','华力'),('02','永达');
insert into wrh (strid,seq,wrh) values ('01',1,'总仓');
update dftvalue set strid_in='01';
insert into client (code,clienttype,areacode,shortname,coname,address,contact,tel) values
  ('C001','01','01','东方五金','东方五金有限公司','东方路1号','张明','020-81110001'),
  ('C002','01','01','南方建材','南方建材有限公司','南方路2号','李华','020-81110002'),
  ('C003','02','01','北门五金店','北门五金店','北门街3号','王强','020-81110003');
insert into invtype (code,seq,type) values ('01',1,'五金'),('02',2,'电料');
insert into inventory (itemno,typecode,brandscode,descn,norm,unit,price,retaila,retailb) values
  ('A001','01','01','螺丝','M6','盒',8,10,12),
  ('A002','01','01','螺母','M6','盒',5,6.5,8),
  ('A003','01','02','扳手','200mm','把',15,20,25),
  ('B001','02','02','电线','2.5mm','卷',80,95,110),
  ('B002','02','02','开关','单联','个',3,4,5);
insert into stronhand (itemno,unit,strid,recqty) values ('A001','盒','01',100),('A002','盒','01',100),('A003','把','01',20),
  ('B001','卷','01',30),('B002','个','01',200);
insert into strinout (formtype,formno,formdate,idate,itemno,unit,strid,inqty,username,remk)
  select '入库','RK0001','2024-01-01 00:00:00','2024-01-01 00:00:00',itemno,unit,strid,recqty,'admin','期初库存' from stronhand;
-- Open payable bills of the suppliers, with their lines (purchase receipts have no screen in the first commit), dated
-- at the start of this month so that 应付款对账单 lists them.
insert into accclient (code,shortname,ticketno,accdate,descn,accpay,coin,paymode) values
  ('C001','东方五金','CG0001',datetime('now','localtime','start of month'),'采购',800,'人民币','现金'),
  ('C002','南方建材','CG0002',datetime('now','localtime','start of month'),'采购',2400,'人民币','现金');
insert into accclient_s (ticketno,seq,itemno,descn,qty,totqty,unit,amount) values
  ('CG0001',1,'A001','螺丝',100,100,'盒',800),('CG0002',1,'B001','电线',30,30,'卷',2400);
-- Staff to work on (the screens that add employees, make the month's attendance and count salaries have no code in the
-- first commit): a second department, employees with work and card numbers and basic salaries, a day shift, a few days
-- of swipes and the attendance/salary rows of this month and the last.
insert into dept (code,dept,seq) values ('02','生产部',2);
insert into employee (empid,workno,name,sex,deptcode,poscode,retire,enterdate,icid,cardno,bankno,saltype,basicsalaryA,basicsalaryB) values
  ('E0002','0002','张伟','男','01','01',0,'2024-03-01 00:00:00','10000002','C0002','6222000000000002','月薪',6000,1000),
  ('E0003','0003','李娜','女','02','01',0,'2024-05-06 00:00:00','10000003','C0003','6222000000000003','月薪',3500,500),
  ('E0004','0004','王磊','男','02','01',0,'2025-02-10 00:00:00','10000004','C0004','6222000000000004','计时',3000,300);
insert into defaulttime (timename,timefm,timeto,time1,time2,time3,time4,spacetime,issueworkday,startabsent,startearly,startot,issueot,mon,tue,wed,thu,fri,sat,sun,maxworkday1,maxworkday2)
  values ('白班','07:00','23:00','08:00','12:00','13:30','17:30',5,1,30,5,0.5,0.5,'A','A','A','A','A','B','C',26,31);
insert into ecard (empid,cardtime)
  select e.empid,datetime('now','localtime','start of day','-'||d.n||' days',t.h) from employee e,
    (select 0 n union select 1 union select 2 union select 3 union select 4) d,(select '+08:00' h union select '+17:30') t where e.seqid>1;
insert into salary (empid,salyear,salmonth,deptcode,workno,name,saltype,bankno,cardno,workday,ot15,leave,basicsalaryA,basicsalaryB,basicsalaryA_bak,basicsalaryB_bak,insure,meatbonus)
  select e.empid,cast(strftime('%Y',m.d) as integer),cast(strftime('%m',m.d) as integer),e.deptcode,e.workno,e.name,e.saltype,e.bankno,e.cardno,
    21+e.seqid%2,e.seqid*2,e.seqid%2,e.basicsalaryA,e.basicsalaryB,e.basicsalaryA,e.basicsalaryB,200,150 from employee e,
    (select date('now','localtime','start of month') d union select date('now','localtime','start of month','-1 month')) m where e.seqid>1;
insert into employee (empid,workno,name,sex,deptcode,poscode,retire,enterdate) values ('E0005','0005','赵强','男','02','01',1,'2023-07-01 00:00:00');
insert into bank (banktype,bankname,fullname,billno,createdate,baseamount,amount) values ('现金类','现金','现金','XJ001','2024-01-01 00:00:00',1000,1000);
