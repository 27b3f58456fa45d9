// Stand-in for the maker's hr_service PrintData web service: the Print_* procedures behind the reports.
using System;
using System.Collections.Generic;
using System.Data;
using System.Web.Services;

public partial class PrintData
{
    // Each procedure: its tables (the aliases the lists' where texts use), the columns a report gets, their order, and a join of its own.
    static readonly Dictionary<string, string[]> Procs = new Dictionary<string, string[]>(StringComparer.OrdinalIgnoreCase)
    {
        { "Print_AccClient", new[] { "accclient as A,client as B,area as C", "A.*,B.coname", "A.code,A.accdate" } },
        { "Print_AccClientHis", new[] { "accclienthis as A,client as B,area as C", "A.*,B.shortname,B.coname", "A.code,A.accdate", "B.areacode=C.code" } },
        { "Print_Bank", new[] { "bank as A", "A.*", "A.createdate" } },
        { "Print_Client", new[] { "client as A,area as B", "A.*,B.area", "A.areacode,A.code" } },
        { "Print_ClientPrice", new[] { "client as A,area as B,clientprice as P,inventory as I", "A.code,A.shortname,B.area,P.itemno,I.descn,I.norm,P.unit,P.price", "A.code,P.itemno", "P.code=A.code and I.itemno=P.itemno" } },
        { "Print_CardCnt", new[] { "cardcnt as A left join employee as B on B.empid=A.empid", "A.*,B.workno,B.name", "A.carddate,B.workno" } },
        { "Print_Compact", new[] { "employee as A,dept as B,pos as C", "A.*,B.dept,C.pos", "A.deptcode,A.workno" } },
        { "Print_Ecard", new[] { "ecard as A,employee as B,dept as C", "A.*,B.workno,B.name,C.dept", "A.cardtime,B.deptcode,B.workno" } },
        { "Print_Employee", new[] { "employee as A left join dept as B on B.code=A.deptcode left join pos as C on C.code=A.poscode", "A.*,B.dept,C.pos", "A.deptcode,A.workno" } },
        { "Print_EmpTrain", new[] { "emp_train as A", "A.*", "A.startdate" } },
        { "Print_EmpVacant", new[] { "empvacant as A", "A.*", "A.reqdate" } },
        { "Print_MonthlyAcc", new[] { "monthlyacc as A,inventory as B,invtype as C", "A.*,B.descn,B.norm,C.type", "A.period,A.itemno" } },
        { "Print_Salary", new[] { "(select *,cast(salyear*100+salmonth as integer) as period from salary) as A left join dept as B on B.code=A.deptcode", "A.*,B.dept", "A.period,A.deptcode,A.workno" } },
        { "Print_StrOnhand", new[] { "stronhand as A,inventory as B,wrh as C,invtype as D", "A.*,B.descn,B.norm,C.wrh,D.type", "A.strid,A.itemno" } },
        { "Print_Summary", new[] { "summary as A,acctype as B", "A.*,B.type", "A.acctypecode,A.summid" } },
        { "Print_ship", new[] { "ship as A,ship_s as B,inventory as C,invtype as D,client as E", "A.shipno,A.shipdate,E.shortname,B.itemno,B.descn,B.qty,B.unit,B.price,B.amount,D.type", "A.shipdate,A.shipno,B.seq" } },
    };

    // The rows of the report: the procedure's columns where WhereStr, WhereDsSubWhereStr and the conditions of WhereDs hold.
    [WebMethod]
    public DataSet GetPrintDataSet(string UserId, string Password, string ProcedureName, string WhereStr, DataSet WhereDs, string WhereDsSubWhereStr)
    {
        string[] p;
        if (!Procs.TryGetValue(ProcedureName ?? "", out p)) throw new Exception("找不到报表过程: " + ProcedureName);
        string w = WhereStr + " " + WhereDsSubWhereStr, tables = p[0];
        if (p[0].StartsWith("monthlyacc") && w.Contains("netcode")) tables = tables.Replace("invtype as C", "invtype_web as C");
        if (p.Length > 3) WhereDsSubWhereStr = p[3] + (Db.Blank(WhereDsSubWhereStr) ? "" : " and " + WhereDsSubWhereStr);
        return Db.Run(UserId, Password, c => Db.Set(Db.Select(c, tables, p[1], WhereStr, null, p[2], WhereDs, WhereDsSubWhereStr)));
    }
}
