// Stand-in for the maker's webjxc_service web service (webjxc_service.asmx, the client's second server).
using System;
using System.Data;
using System.Web.Services;

/// <summary>
/// Counts, pages or lists rows of tbName through Db.Run; AcceptImageFiles, given no password, hands
/// the image to Db.SaveImage only for a user whose pw row has canuse=1.
/// </summary>
[WebService(Namespace = "http://tempuri.org/")]
public class webjxc_service : WebService
{
    // The number of matching records.
    [WebMethod]
    public long GetCustomerTotalPageSize(string UserId, string Password, string tbName, string WhereStr)
    {
        return Db.Run(UserId, Password, c => Convert.ToInt64(Db.Select(c, tbName, "count(*)", WhereStr, null, null).Rows[0][0]));
    }

    [WebMethod]
    public DataSet GetCustomerDataSetByPage(string UserId, string Password, string SQLStr, string tbName, string WhereStr, string OrderKey, string Page, string PageSize)
    {
        return Db.Run(UserId, Password, c => Db.Set(Db.Select(c, tbName, SQLStr, WhereStr, null, OrderKey, null, null, null, Math.Max(1, int.Parse(Page)), int.Parse(PageSize))));
    }

    [WebMethod]
    public DataSet GetCustomerDataSet(string UserId, string Password, string tbName, string SQLStr, string WhereStr, string OrderKey)
    {
        return Db.Run(UserId, Password, c => Db.Set(Db.Select(c, tbName, SQLStr, WhereStr, null, OrderKey)));
    }

    // The client sends no password here: the user must be an active one.
    [WebMethod]
    public string AcceptImageFiles(string UserId, byte[] bytes, string HttpPathSubDirectory, string CustomerDirectory, string destFileName, string extensionType, bool GenMiniGraph)
    {
        return Db.Do(UserId, null, c =>
        {
            if (Db.Num(Db.Value(c, "select count(*) from pw where username=@p0 collate nocase and canuse=1", UserId)) == 0) return "err:账号无效";
            return Db.SaveImage(c, bytes, HttpPathSubDirectory, CustomerDirectory, destFileName);
        }, false);
    }
}
