-- Tables of the hr_service stand-in (SQLite); the columns are the ones the client names.
-- Types: text, integer, float, bit (read as Boolean), datetime (stored as 'yyyy-MM-dd HH:mm:ss').
create table pw (seqid integer primary key, username text not null unique collate nocase, password text not null,
  empid integer, roleid integer, rolecode text, canuse bit not null default 1, areacodelist text, stridlist text, istransferuser bit not null default 0);
create table role (seqid integer primary key, code text not null unique, seq integer default 0, role text not null, issuper bit not null default 0);
create table rolerights (seqid integer primary key, roleid integer, rightstr text, rightdescn text, rightid text,
  isview bit not null default 0, isedit bit not null default 0, isdel bit not null default 0, isprint bit not null default 0,
  isapprove bit not null default 0, isreapprove bit not null default 0);
create table rightgroup (seqid integer primary key, code text, rightdescn text, rightstr text, seq integer default 0);
create table rightgroup_role (seqid integer primary key, code text, rolecode text, rightdescn text, rightstr text, seq integer default 0);
create table fieldlist (seqid integer primary key, viewtable text, fieldname text, fielddescn text, seq integer default 0);
create table dftvalue (seqid integer primary key, coname text, ot1 text, ot2 text, ot3 text, dotlen integer default 2, pricedotlen integer default 2,
  amtdotlen integer default 2, chkdotlen integer default 2, saldotlen integer default 2, reportpath text, rptfooter text, cycletime integer default 5,
  isnormal bit not null default 1, hidenormal bit not null default 0,
  cust_a text default '', cust_b text default '', cust_c text default '', cust_d text default '', cust_e text default '', cust_f text default '', cust_g text default '', cust_h text default '', cust_i text default '',
  leave_a text default '', leave_b text default '', leave_c text default '', leave_d text default '', leave_e text default '', leave_f text default '', leave_g text default '', leave_h text default '', leave_i text default '',
  subadd_a text default '', subadd_b text default '', subadd_c text default '', subadd_d text default '', subadd_e text default '', subadd_f text default '', subadd_g text default '', subadd_h text default '', subadd_i text default '',
  issue_a text default '', issue_b text default '', issue_c text default '', issue_d text default '', issue_e text default '', issue_f text default '', issue_g text default '', issue_h text default '', issue_i text default '',
  card1name text default '', card2name text default '', card3name text default '', card4name text default '', card5name text default '', card6name text default '',
  basicsalary1name text default '', basicsalary2name text default '', basicsalary3name text default '', basicsalary4name text default '', basicsalary5name text default '',
  coin text, paymode text, strid_in text);
create table custview (seqid integer primary key, viewname text, viewtable text, isfilterheader bit not null default 0, username text, isdefault bit not null default 0);
create table custview_s (seqid integer primary key, viewname text, fieldname text not null, fielddescn text not null, fieldwidth integer not null default 80,
  fieldalign integer not null default 16, havesample bit not null default 0, seq integer default 0);
create table ReportFiles (seqid integer primary key, fmName text, RptName text, seq integer default 0);
create table UploadImageInfo (seqid integer primary key, filepath text, isupload bit not null default 0);

create table dept (seqid integer primary key, code text unique, dept text, seq integer default 0);
create table pos (seqid integer primary key, code text unique, seq integer default 0, pos text, epos text, levels text, filesize float default 0, emailsize float default 0, remark text);
create table employee (seqid integer primary key, empid text unique, workno text, name text, sex text, deptcode text, poscode text, retire integer default 0,
  dormno text, degree text, address text, id text, cardno text, cardid text, icid text, enterdate datetime, enterdate2 datetime,
  comstart datetime, comstop datetime, comlimit text, comtime text, native text, idvalidity datetime,
  basicsalaryA float default 0, basicsalaryB float default 0, basicsalaryC float default 0, basicsalaryD float default 0, basicsalaryE float default 0, insure float default 0,
  ename text, wed text, clan text, nativetype text, born datetime, wedvalidity datetime, license text, licensecode text, post text, tel text, phone text,
  cardno2 text, bankno text, bankno2 text, saltype text, manager bit not null default 0, avoidrent bit not null default 0, rent float default 0, insure2 float default 0,
  basicsalaryA2 float default 0, basicsalaryB2 float default 0, basicsalaryC2 float default 0, basicsalaryD2 float default 0, basicsalaryE2 float default 0,
  testdate datetime, permitreqdate datetime, permit datetime, shack datetime, unionist bit not null default 0, unionistdate datetime, partydate datetime,
  leaguedate datetime, agedinsu text, cureinsu text, injuryinsu text, dormkey bit not null default 0, bedno text, setno text, storeno text, takeno text,
  livein datetime, liveout datetime, remk text, jobremk text, degreeremk text, cust_a text, cust_b text, cust_c text, cust_d text, cust_e text, cust_f text,
  cust_g text, cust_h text, cust_i text, picname text);
create table empgroup (seqid integer primary key, groupname text, username text);
create table empGroup_s (seqid integer primary key, groupname text, empid text);
create table empvacant (seqid integer primary key, reqdate datetime, name text, sex text, wed text, clan text, native text, degree text, reqpos text,
  reqsalary text, tel text, phone text, status text, address text, id text);
create table emp_train (seqid integer primary key, id text, descn text, cmpy text, startdate datetime, enddate datetime, orgain text, result text, permit text,
  trainuser text, idate datetime, iuser text, appdate datetime, appuser text, apprane text);
create table compactsample (seqid integer primary key, area text, comtext text);
create table approvesalary (seqid integer primary key, salyear integer, salmonth integer, salary bit not null default 0, checkin bit not null default 0);
create table saltype (seqid integer primary key, saltype text);
create table salary (seqid integer primary key, empid text, salyear integer, salmonth integer, deptcode text, workno text, name text, saltype text,
  manager bit not null default 0, retire integer default 0, bankno text, cardno text, chkremk text, chkremk2 text, salremk text, salremk2 text,
  workday float default 0, weekday float default 0, ot15 float default 0, ot20 float default 0, ot30 float default 0, leave float default 0,
  sickleave float default 0, wedleave float default 0, mateleave float default 0, funeral float default 0, injuryleave float default 0, recess float default 0,
  care float default 0, rest float default 0, annual float default 0, legal float default 0, meattime float default 0, nightshift float default 0,
  absenteeism float default 0, missleave float default 0, earleave float default 0,
  workday2 float default 0, weekday2 float default 0, ot152 float default 0, ot202 float default 0, ot302 float default 0, leave2 float default 0,
  sickleave2 float default 0, wedleave2 float default 0, mateleave2 float default 0, funeral2 float default 0, injuryleave2 float default 0, recess2 float default 0,
  care2 float default 0, rest2 float default 0, annual2 float default 0, legal2 float default 0, meattime2 float default 0, nightshift2 float default 0,
  absenteeism2 float default 0, missleave2 float default 0, earleave2 float default 0,
  basicsalaryA float default 0, basicsalaryB float default 0, basicsalaryC float default 0, basicsalaryD float default 0, basicsalaryE float default 0, basicsalaryA_bak float default 0,
  basicsalaryB_bak float default 0, basicsalaryC_bak float default 0, basicsalaryD_bak float default 0, basicsalaryE_bak float default 0, insure float default 0, nightbonus float default 0,
  meatbonus float default 0, diligence float default 0, rent float default 0, watercost float default 0, eleccost float default 0, meatcost float default 0,
  basicsalaryA2 float default 0, basicsalaryB2 float default 0, basicsalaryC2 float default 0, basicsalaryD2 float default 0, basicsalaryE2 float default 0, basicsalaryA2_bak float default 0,
  basicsalaryB2_bak float default 0, basicsalaryC2_bak float default 0, basicsalaryD2_bak float default 0, basicsalaryE2_bak float default 0, insure2 float default 0, nightbonus2 float default 0,
  meatbonus2 float default 0, diligence2 float default 0, meatcost2 float default 0);
create table defaultholiday (seqid integer primary key, hdtype text, hddate datetime);
create table defaulttime (seqid integer primary key, timename text, timefm text, timeto text, time1 text, time2 text, time2s text, time3 text, time4 text, time4s text, time5 text, time6 text,
  spacetime float default 0, issueworkday float default 0, startabsent float default 0, startearly float default 0, startot float default 0, issueot float default 0,
  mon text, tue text, wed text, thu text, fri text, sat text, sun text, maxworkday1 float default 0, maxworkday2 float default 0);
create table cardcnt (seqid integer primary key, empid text, carddate datetime, timename text, timefm text, timeto text, time1 text, time2 text, time2s text, time3 text, time4 text, time4s text, time5 text, time6 text,
  spacetime float default 0, issueworkday float default 0, startabsent float default 0, startearly float default 0, startot float default 0, issueot float default 0,
  mon text, tue text, wed text, thu text, fri text, sat text, sun text, maxworkday1 float default 0, maxworkday2 float default 0);
create table cardcnt_s (seqid integer primary key, empid text, carddate datetime, timename text, timefm text, timeto text, time1 text, time2 text, time2s text, time3 text, time4 text, time4s text, time5 text, time6 text,
  spacetime float default 0, issueworkday float default 0, startabsent float default 0, startearly float default 0, startot float default 0, issueot float default 0,
  mon text, tue text, wed text, thu text, fri text, sat text, sun text, maxworkday1 float default 0, maxworkday2 float default 0);
create table ecard (seqid integer primary key, empid text, cardtime datetime, isadd bit not null default 0, idatetime datetime, unique (empid, cardtime));

create table acctype (seqid integer primary key, code text unique, typeid text, type text, remk text);
create table summary (seqid integer primary key, summid text, summary text, acctypecode text);
create table bank (seqid integer primary key, banktype text, bankname text, fullname text, billno text unique, createdate datetime, baseamount float default 0, amount float default 0);
create table bankinout (seqid integer primary key, formno text, ticketno text, accdate datetime, sbillno text, sbankname text, dbillno text, dbankname text,
  amount float default 0, chargeuser text, username text, remk text);
create table area (seqid integer primary key, code text unique, seq integer default 0, area text, charge text, busincode text, remk text);
create table clienttype (seqid integer primary key, code text, type text);
create table client (seqid integer primary key, code text unique, clienttype text, areacode text, busincode text, business text, dirbusincode text, dirbusiness text,
  shortname text, coname text, address text, contact text, sex text, pos text, tel text, phone text, faxno text, qq text, email text, msn text,
  internet text, bank text, billno text, maxamount float default 0, maxage integer default 0, remk text);
create table accclient (seqid integer primary key, code text, shortname text, ticketno text, invoice text, accdate datetime, descn text,
  accpay float default 0, accpayed float default 0, accrec float default 0, accreced float default 0, coin text, paymode text);
create table accclient_s (seqid integer primary key, ticketno text, seq integer default 0, itemno text, descn text, qty float default 0, totqty float default 0, unit text, amount float default 0);
create table accclienthis (seqid integer primary key, code text, accdate datetime, formnumber text, accpay float default 0, accrec float default 0,
  insuamount float default 0, paymode text, accuser text, remk text, appdate datetime, appuser text, paymentid text);
create table clientpaymenthis (seqid integer primary key, paymentid text, ticketno text, accrec float default 0, accpay float default 0);

create table wrh (seqid integer primary key, strid text unique, seq integer default 0, wrh text, contact text, tel text, phone text, address text, remk text);
create table invtype (seqid integer primary key, code text unique, seq integer default 0, type text, retailaper float default 0, retailbper float default 0,
  limitpriceper float default 0, bonusper float default 0, brand text, remk text);
create table invtype_web (seqid integer primary key, code text unique, seq integer default 0, type text, retailaper float default 0, retailbper float default 0,
  limitpriceper float default 0, bonusper float default 0, brand text, remk text);
create table invtype_property (seqid integer primary key, code text unique, seq integer default 0, descn text, remk text);
create table brand (seqid integer primary key, code text unique, brand text);
create table inventory (seqid integer primary key, itemno text unique, typecode text, netcode text, brandscode text, barcode text, pym text, descn text, norm text,
  unit text, units text, unitqty float default 0, price float default 0, minorder float default 0, retaila float default 0, retailb float default 0,
  limitprice float default 0, limitprices float default 0, clientmodel text, onhand float default 0, onhands float default 0, remk text);
create table invcost (seqid integer primary key, itemno text, unit text, price float default 0, lastprice float default 0, nowprice float default 0);
create table clientprice (seqid integer primary key, code text, itemno text, unit text, price float default 0);
create table stronhand (seqid integer primary key, itemno text, unit text, strid text, recqty float default 0, strloc text);
create table monthlyacc (seqid integer primary key, period text, itemno text, unit text,
  prevonhandqty float default 0, onhandqty float default 0, purqty float default 0, puramount float default 0, grqty float default 0, gramount float default 0,
  recqty float default 0, recamount float default 0, rejqty float default 0, rejamount float default 0, shipqty float default 0, shipamount float default 0,
  shipgain float default 0, shiprejqty float default 0, shiprejamount float default 0, prdinqty float default 0, mrqty float default 0, prevonhand float default 0,
  nowonhand float default 0, poqty float default 0, poamount float default 0);
create table monthlyaccperiod (seqid integer primary key, period text);
create table ship (seqid integer primary key, shipno text unique, shipdate datetime, delidate datetime, compactno text, invoice text, code text, shortname text,
  tel text, recloc text, strid text, carno text, paymode text, coin text, rate float default 1, remk text, totqty float default 0, totamount float default 0,
  disamount float default 0, totgain float default 0, approve bit not null default 0, appuser text, reapprove bit not null default 0, reappuser text,
  idate datetime, username text);
create table ship_s (itemnoid integer primary key, seqid integer, shipno text, seq integer default 0, itemno text, descn text, qty float default 0,
  rejqty float default 0, unit text, price float default 0, lastprice float default 0, discount float default 100, amount float default 0,
  purprice float default 0, gain float default 0, remks text);
create table inventory_matchitem (seqid integer primary key, itemno text, matchitemno text, issameitem bit not null default 0);
create table softversion (seqid integer primary key, softwareid text, ver text, filename text);
-- the stock movements of a warehouse's item (frmOnHandList's 入库/出库 records): one line per document line
create table strinout (seqid integer primary key, formtype text, formno text, formdate datetime, idate datetime, itemno text, unit text, strid text,
  inqty float default 0, outqty float default 0, username text, remk text);
