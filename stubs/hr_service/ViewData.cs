// Stand-in for the maker's hr_service ViewData web service (viewdata.asmx): lists by page and with an id column.
using System;
using System.Data;
using System.Text.RegularExpressions;
using System.Web.Services;

[WebService(Namespace = "http://tempuri.org/")]
public partial class ViewData : WebService
{
    // One page with a seqid as its id (ViewData.Paging.cs): the employee's where the list joins employee (a double-click
    // on 刷卡原始记录 opens the employee of the swipe), else the first table's.
    [WebMethod]
    public DataSet GetPageDataSetBySeqId(string UserId, string Password, string SQLStr, string TableStr, string WhereStr, DataSet CustWhereDs, string OrderKey, string PageNo, string pageSize)
    {
        var emp = Regex.Match(TableStr ?? "", @"(?:^|,)\s*employee\s+as\s+(\w+)", RegexOptions.IgnoreCase);
        return Page(UserId, Password, (emp.Success ? emp.Groups[1].Value : Db.Alias(TableStr)) + ".seqid as seqid", SQLStr, TableStr, WhereStr, CustWhereDs, null, OrderKey, PageNo, pageSize);
    }

    [WebMethod]
    public DataSet GetCommonWithIDNameDataSet(string UserId, string Password, string tbNameStr, string IDName, string WhereStr, string OrderKey, string SQLStr)
    {
        return Db.Run(UserId, Password, c => Db.Set(Db.Select(c, tbNameStr, SQLStr, WhereStr, null, OrderKey, null, null, IDName)));
    }

    // Salary rows with their employee (B) and department (C); the client's WhereStr has no join.
    [WebMethod]
    public DataSet GetSalaryList(string UserId, string Password, string SQLStr, string WhereStr, string OrderKey)
    {
        return Db.Run(UserId, Password, c => Db.Set(Db.Select(c, "salary as A,employee as B,dept as C", SQLStr,
            "A.empid=B.empid and B.deptcode=C.code", null, OrderKey, null, WhereStr, "A.seqid")));
    }
}
