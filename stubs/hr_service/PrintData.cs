// Stand-in for the maker's hr_service PrintData web service (printdata.asmx).
using System.Data;
using System.Web.Services;

[WebService(Namespace = "http://tempuri.org/")]
public partial class PrintData : WebService
{
    // The rows to export; WhereDsSubWhereStr joins the tables when WhereDs carries the conditions.
    [WebMethod]
    public DataSet ExportDataSetToExcel(string UserId, string Password, string tbName, string WhereStr, DataSet WhereDs, string WhereDsSubWhereStr, string SQLStr, string GroupKey, string OrderKey)
    {
        return Db.Run(UserId, Password, c => Db.Set(Db.Select(c, tbName, SQLStr, WhereStr, GroupKey, OrderKey, WhereDs, WhereDsSubWhereStr)));
    }
}
