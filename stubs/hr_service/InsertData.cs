// Stand-in for the maker's hr_service InsertData web service (insertdata.asmx): new tree nodes and records.
using System;
using System.Data;
using System.Linq;
using System.Web.Services;

[WebService(Namespace = "http://tempuri.org/")]
public partial class InsertData : WebService
{
    // Adds a child of nodeValue ("" = top level) and answers its new code; SQLStr2 holds the SQL values of SQLStr1.
    [WebMethod]
    public string InsertTreeNodes(string UserId, string Password, string tbName, string nodeName, string nodeValue, string SQLStr1, string SQLStr2)
    {
        return Db.Do(UserId, Password, c =>
        {
            string key = Db.Col(c, tbName, nodeName), code = Db.NextCode(c, tbName, key, nodeValue ?? "");
            var cols = Db.Blank(SQLStr1) ? "" : "," + string.Join(",", Db.Split(SQLStr1).Select(x => Db.Col(c, tbName, x)));
            Db.Exec(c, Db.T("insert into " + tbName + " (" + key + cols + ") values (@p0" + (cols == "" ? "" : "," + SQLStr2) + ")"), code);
            return code;
        });
    }

    [WebMethod]
    public string InsertRecords(string UserId, string Password, string tbName, DataSet ds)
    {
        return Db.Do(UserId, Password, c =>
        {
            foreach (DataRow r in ds.Tables[0].Rows)
            {
                var v = Db.Row(r);
                switch (tbName.ToLowerInvariant())
                {
                    case "rightgroup_role": // gives the role (rolecode) the right group (code) with its sub-groups and rights
                        var roleid = Db.Value(c, "select seqid from role where code=@p0", v["rolecode"] + "") ?? throw new Exception("找不到角色: " + v["rolecode"]);
                        Db.Exec(c, "insert into rightgroup_role (code,rolecode,rightdescn,rightstr,seq) select code,@p0,rightdescn,rightstr,seq from rightgroup " +
                            "where code like @p1 and code not in (select code from rightgroup_role where rolecode=@p0)", v["rolecode"] + "", v["code"] + "%");
                        Db.Exec(c, "insert into rolerights (roleid,rightstr,rightdescn,rightid,isview,isedit,isdel,isprint,isapprove,isreapprove) " +
                            "select @p0,rightstr,rightdescn,code,0,0,0,0,0,0 from rightgroup where code like @p1 and rightstr>'' " +
                            "and rightstr not in (select rightstr from rolerights where roleid=@p0)", roleid, v["code"] + "%");
                        break;
                    case "bankinout": // a transfer: the amount leaves the bank sbillno and reaches dbillno
                        double amount = Db.Num(v["amount"]);
                        if (amount <= 0) throw new Exception("金额必须大于零");
                        v["username"] = UserId;
                        Db.Write(c, "bankinout", v);
                        foreach (var b in new[] { Tuple.Create("sbillno", -amount), Tuple.Create("dbillno", amount) })
                            if (Db.Exec(c, "update bank set amount=ifnull(amount,0)+@p0 where billno=@p1", b.Item2, v[b.Item1] + "") == 0)
                                throw new Exception("找不到账户: " + v[b.Item1]);
                        break;
                    default:
                        Db.Write(c, tbName, v);
                        break;
                }
            }
            return "OK";
        });
    }

    // Adds the rows of table "inv" to inventory, or updates the item with the same itemno; prices rounded to PriceDotLen.
    [WebMethod]
    public string ImportInventory(string UserId, string Password, DataSet ds, int DotLen, int PriceDotLen, int AmtDotLen)
    {
        return Db.Do(UserId, Password, c =>
        {
            foreach (DataRow row in ds.Tables[0].Rows)
            {
                var v = Db.Row(row);
                if (!v.ContainsKey("itemno") || Db.Blank(v["itemno"])) throw new Exception("商品编号不能为空");
                foreach (var k in new[] { "price", "retaila", "retailb" })
                    if (v.ContainsKey(k) && !Db.Blank(v[k])) v[k] = Math.Round(Db.Num(v[k]), PriceDotLen);
                var id = Db.Value(c, "select seqid from inventory where itemno=@p0", v["itemno"] + "");
                Db.Write(c, "inventory", v, id == null ? null : "seqid", id);
            }
            return "ok";
        });
    }

    [WebMethod]
    public string IniSystemReport(string UserId, string Password, DataSet ds) { return Replace(UserId, Password, "ReportFiles", ds); }

    [WebMethod]
    public string IniSystemFieldList(string UserId, string Password, DataSet ds) { return Replace(UserId, Password, "fieldlist", ds); }

    [WebMethod]
    public string IniSystemRightGroup(string UserId, string Password, DataSet ds) { return Replace(UserId, Password, "rightgroup", ds); }

    // The table gets the rows of ds in place of its own.
    static string Replace(string user, string pw, string table, DataSet ds)
    {
        return Db.Do(user, pw, c =>
        {
            Db.Exec(c, "delete from " + table);
            foreach (DataRow r in ds.Tables[0].Rows) Db.Write(c, table, Db.Row(r));
            return "OK";
        });
    }
}
