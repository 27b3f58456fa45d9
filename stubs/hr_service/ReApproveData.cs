// Stand-in for the maker's hr_service ReApproveData web service (reapprovedata.asmx): the second check (复核) of approved documents.
using System.Collections.Generic;
using System.Web.Services;

[WebService(Namespace = "http://tempuri.org/")]
public class ReApproveData : WebService
{
    // The listed delivery notes ("12:15:") that are approved and not yet checked get reapprove and reappuser; "Y:<count>" when any did.
    [WebMethod]
    public string ReApproveFormOrder(string UserId, string Password, string FormID, string ApproveStr)
    {
        return Db.Do(UserId, Password, c =>
        {
            if (FormID != "ship") return "N:未知单据: " + FormID;
            var a = new List<object> { UserId };
            int n = Db.Exec(c, "update ship set reapprove=1,reappuser=@p0 where approve=1 and reapprove=0 and seqid in " + Db.In(ApproveStr, a), a.ToArray());
            return n > 0 ? "Y:" + n : "N:没有可复核的送货单(须先批核)";
        });
    }
}
