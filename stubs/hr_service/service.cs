// Stand-in for the vendor's common web service (service.asmx, the client's nettongservice.dll): the master lists.
using System;
using System.Data;
using System.Web.Services;

/// <summary>
/// Returns a whole table, ordered by seqid, for three known procedure names.
/// </summary>
[WebService(Namespace = "http://tempuri.org/")]
public class service : WebService
{
    [WebMethod]
    public DataSet GetCustomerDsByProcedure(string procName, string findStr)
    {
        string t;
        switch (procName)
        {
            case "GetReportFiles_hr": t = "ReportFiles"; break;
            case "GetFieldList_hr": t = "fieldlist"; break;
            case "GetRightGroup_hr": t = "rightgroup"; break;
            default: throw new Exception("找不到过程: " + procName);
        }
        return Db.Run(null, null, c => Db.Set(Db.Table(c, t, "select * from " + t + " order by seqid")), false);
    }
}
