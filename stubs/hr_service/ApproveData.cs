// Stand-in for the maker's hr_service ApproveData web service (approvedata.asmx).
using System.Collections.Generic;
using System.Web.Services;

[WebService(Namespace = "http://tempuri.org/")]
public partial class ApproveData : WebService
{
    // Approves the listed records ("12:15:") not yet approved; "Y:<count>" when any was.
    [WebMethod]
    public string ApproveFormOrder(string UserId, string Password, string FormID, string ApproveStr)
    {
        if (FormID == "ship") return ApproveShip(UserId, Password, ApproveStr);
        return Db.Do(UserId, Password, c =>
        {
            var a = new List<object> { UserId };
            string t = Db.FormTable(FormID), ids = Db.In(ApproveStr, a);
            Db.Col(c, t, "appuser");
            int n = Db.Exec(c, "update " + t + " set appuser=@p0,appdate=datetime('now','localtime') where seqid in " + ids + " and ifnull(appuser,'')=''", a.ToArray());
            return n > 0 ? "Y:" + n : "N:没有可批核的记录";
        });
    }
}
