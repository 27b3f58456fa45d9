// Stand-in for the maker's hr_service DeleteData web service (deletedata.asmx).
using System;
using System.Collections.Generic;
using System.Web.Services;

[WebService(Namespace = "http://tempuri.org/")]
public class DeleteData : WebService
{
    // The node and all nodes below it.
    [WebMethod]
    public string DeleteTreeNodes(string UserId, string Password, string tbName, string code)
    {
        return Db.Do(UserId, Password, c =>
        {
            if (Db.Blank(code)) throw new Exception("没有选择节点");
            string key = Db.Col(c, tbName, tbName.Equals("wrh", StringComparison.OrdinalIgnoreCase) ? "strid" : "code"), like = code + "%";
            if (tbName.Equals("role", StringComparison.OrdinalIgnoreCase))
            {
                if (Db.Num(Db.Value(c, "select count(*) from pw where rolecode like @p0", like)) > 0) return "err:角色下还有用户";
                Db.Exec(c, "delete from rolerights where roleid in (select seqid from role where code like @p0)", like);
                Db.Exec(c, "delete from rightgroup_role where rolecode like @p0", like);
            }
            return Db.Exec(c, "delete from " + tbName + " where " + key + " like @p0", like) > 0 ? "OK" : "err:找不到节点 " + code;
        });
    }

    // One record by seqid; an employee group by its name; a user ("user") by user name.
    [WebMethod]
    public string DeleteRecords(string UserId, string Password, string tbName, string key)
    {
        return Db.Do(UserId, Password, c =>
        {
            int n;
            switch (tbName.ToLowerInvariant())
            {
                case "empgroup":
                    Db.Exec(c, "delete from empGroup_s where groupname=@p0", key);
                    n = Db.Exec(c, "delete from empgroup where groupname=@p0", key);
                    break;
                case "user":
                    if (key.Equals(UserId, StringComparison.OrdinalIgnoreCase)) return "err:不能删除当前登录的用户";
                    n = Db.Exec(c, "delete from pw where username=@p0 collate nocase", key);
                    break;
                default:
                    n = Db.Exec(c, "delete from " + tbName + " where " + Db.Col(c, tbName, "seqid") + "=@p0", key);
                    break;
            }
            return n > 0 ? "OK" : "err:找不到记录: " + key;
        });
    }

    // The records of a form whose ids are listed as "12:15:"; approved ones stay.
    [WebMethod]
    public string DeleteFormOrder(string UserId, string Password, string FormId, string idList)
    {
        return Db.Do(UserId, Password, c =>
        {
            string t = Db.FormTable(FormId);
            var a = new List<object>();
            string ids = Db.In(idList, a);
            if (Db.Cols(c, t).ContainsKey("appuser") && Db.Num(Db.Value(c, "select count(*) from " + t + " where seqid in " + ids + " and appuser>''", a.ToArray())) > 0)
                return "err:已批核的记录不能删除";
            if (t == "accclienthis") // a settlement: its amounts go back to the ledger rows it paid
            {
                string pays = "(select paymentid from accclienthis where seqid in " + ids + ")";
                Db.Exec(c, "update accclient set accreced=accreced-ifnull((select sum(accrec) from clientpaymenthis as P where P.ticketno=accclient.ticketno and P.paymentid in " + pays + "),0)," +
                    "accpayed=accpayed-ifnull((select sum(accpay) from clientpaymenthis as P where P.ticketno=accclient.ticketno and P.paymentid in " + pays + "),0)", a.ToArray());
                Db.Exec(c, "delete from clientpaymenthis where paymentid in " + pays, a.ToArray());
            }
            if (t == "ship") Db.Exec(c, "delete from ship_s where shipno in (select shipno from ship where seqid in " + ids + ")", a.ToArray());
            return Db.Exec(c, "delete from " + t + " where seqid in " + ids, a.ToArray()) > 0 ? "OK" : "err:找不到记录";
        });
    }
}
