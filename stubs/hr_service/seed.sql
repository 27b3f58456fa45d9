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
  values ('示例公司','平时加班','周末加班','节日加班',2,2,2,1,2,'report','示例公司 人事部',5,1,0,
  '事假','病假','婚假','津贴','扣款','工卡','基本工资','岗位工资','人民币','现金');
insert into ReportFiles (fmName,RptName,seq) values
  ('accclient','accclient.rpt',1),
  ('accclienthis','accclienthis.rpt',1),
  ('bank','bank.rpt',1),
  ('cardcnt','cardcnt.rpt',1),
  ('checkin','checkin.rpt',1),
  ('checkinc','checkinc.rpt',1),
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
