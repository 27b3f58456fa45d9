// Stand-in for the maker's hr_service UpdateData web service (updatedata.asmx): changes to nodes, records and cells.
using System;
using System.Collections.Generic;
using System.Data;
using System.Web.Services;
using Mono.Data.Sqlite;

/// <summary>
/// Writes client edits into a SQLite database inside Db.Do. UpdateTreeNodes sets a tree table's
/// TreeCols columns from FieldName1.. in order, keyed by code (strid for wrh); for brandbatchprice
/// it instead shifts inventory prices by brand-code prefix. UpdateRecords handles each row of the
/// DataSet's first table according to tbName. The other methods set one column by id, and SetCell
/// can also copy that value to the salary row's employee.
/// </summary>
[WebService(Namespace = "http://tempuri.org/")]
public class UpdateData : WebService
{
    // The columns that FieldName1.. carry the values of, per tree table (its forms' order).
    static readonly Dictionary<string, string> TreeCols = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase)
    {
        { "acctype", "typeid,type,remk" },
        { "area", "seq,area,charge,busincode,remk" },
        { "pos", "seq,pos,epos,levels,filesize,emailsize,remark" },
        { "wrh", "seq,wrh,contact,tel,phone,address,remk" },
        { "invtype", "seq,type,retailaper,retailbper,limitpriceper,bonusper,remk" },
        { "invtype_web", "seq,type,retailaper,retailbper,limitpriceper,bonusper,remk" },
        { "invtype_property", "seq,descn,remk" },
        { "role", "seq,role,issuper" },
    };

    // The five prices that brandbatchprice moves up or down.
    static readonly string[] Prices = { "price", "retaila", "retailb", "limitprice", "limitprices" };

    [WebMethod]
    public string UpdateTreeNodes(string UserId, string Password, string tbName, string NodeValue, string FieldName1, string FieldName2, string FieldName3, string FieldName4, string FieldName5, string FieldName6, string FieldName7, string FieldName8, string FieldName9, string FieldName10, string FieldName11, string FieldName12, string FieldName13, string FieldName14, string FieldName15)
    {
        var f = new[] { FieldName1, FieldName2, FieldName3, FieldName4, FieldName5, FieldName6, FieldName7, FieldName8, FieldName9, FieldName10, FieldName11, FieldName12, FieldName13, FieldName14, FieldName15 };
        return Db.Do(UserId, Password, c =>
        {
            int n = 0;
            if (tbName.Equals("brandbatchprice", StringComparison.OrdinalIgnoreCase))
            {
                for (int i = 0; i < Prices.Length; i++)
                    if (!Db.Blank(f[i]))
                        n += Db.Exec(c, "update inventory set " + Prices[i] + "=" + Prices[i] + "+@p0 where brandscode like @p1 and " + Prices[i] + ">0", Db.Num(f[i]), NodeValue + "%");
                return "OK:" + n;
            }
            string cols;
            if (!TreeCols.TryGetValue(tbName, out cols)) throw new Exception("不能修改: " + tbName);
            var v = new Dictionary<string, object>();
            var names = cols.Split(',');
            for (int i = 0; i < names.Length; i++) v[names[i]] = f[i];
            n = Db.Write(c, tbName, v, tbName.Equals("wrh", StringComparison.OrdinalIgnoreCase) ? "strid" : "code", NodeValue);
            return n > 0 ? "OK" : "err:找不到节点 " + NodeValue;
        });
    }

    [WebMethod]
    public string UpdateRecords(string UserId, string Password, string tbName, DataSet ds)
    {
        return Db.Do(UserId, Password, c =>
        {
            foreach (DataRow r in ds.Tables[0].Rows)
            {
                var v = Db.Row(r);
                switch (tbName.ToLowerInvariant())
                {
                    case "customerfield": // the labels in the company settings row
                        Db.Write(c, "dftvalue", v, "seqid", Db.Value(c, "select seqid from dftvalue where coname>'' order by seqid limit 1"));
                        break;
                    case "roleright_singlerow":
                        Db.Write(c, "rolerights", v, "seqid", v["seqid"]);
                        break;
                    case "roleright_allright":
                        Db.Exec(c, "update rolerights set isview=@p0,isedit=@p0,isdel=@p0,isprint=@p0,isapprove=@p0,isreapprove=@p0 " +
                            "where roleid in (select seqid from role where code=@p1)", Db.V(v["istrue"], "bit"), v["rolecode"] + "");
                        break;
                    case "ecard": // one punch of the time clock: isCardNo=1 means the IC card number, else the card number
                        var card = v["cardno"] + "";
                        var emp = Db.Value(c, "select empid from employee where " + (Db.Num(v["isCardNo"]) == 1 ? "icid" : "cardno") + "=@p0", card)
                            ?? throw new Exception("找不到卡号: " + card);
                        Db.Exec(c, "insert or ignore into ecard (empid,cardtime,isadd,idatetime) values (@p0,@p1,0,datetime('now','localtime'))", emp, Db.V(v["cardtime"], "datetime"));
                        break;
                    default: // by seqid, a new row when it is empty
                        if (!v.ContainsKey("seqid") || Db.Blank(v["seqid"])) { Db.Write(c, tbName, v); break; }
                        if (tbName.Equals("client", StringComparison.OrdinalIgnoreCase) && v.ContainsKey("oldcode") && !Db.Blank(v["oldcode"]))
                            foreach (var t in new[] { "accclient", "accclienthis", "clientprice", "ship" })
                                Db.Exec(c, "update " + t + " set code=@p0 where code=@p1", v["code"] + "", v["oldcode"] + "");
                        if (Db.Write(c, tbName, v, "seqid", v["seqid"]) == 0) throw new Exception("找不到记录: " + v["seqid"]);
                        break;
                }
            }
            return "OK";
        });
    }

    // Table "common": SET fieldname = fieldvalue (an SQL literal) WHERE idname = idvalue.
    [WebMethod]
    public string UpdateGridValueById(string UserId, string Password, string tbName, DataSet ds)
    {
        return Db.Do(UserId, Password, c => SetCell(c, tbName, ds.Tables[0].Rows[0], false));
    }

    // As UpdateGridValueById on salary, and the same column of the salary row's employee.
    [WebMethod]
    public string UpdateBasicSalaryEMPandSAL(string UserId, string Password, string tbName, DataSet ds)
    {
        return Db.Do(UserId, Password, c => SetCell(c, tbName, ds.Tables[0].Rows[0], true));
    }

    [WebMethod]
    public string UpdateTableValueById(string UserId, string Password, string tbName, string idName, string idValue, string fieldName, string fieldValue)
    {
        return Db.Do(UserId, Password, c =>
            Db.Write(c, tbName, new Dictionary<string, object> { { Db.Col(c, tbName, fieldName), fieldValue } }, idName, idValue) > 0 ? "OK" : "err:找不到记录: " + idValue);
    }

    static string SetCell(SqliteConnection c, string tb, DataRow r, bool employee)
    {
        string f = Db.Col(c, tb, r["fieldname"] + ""), lit = (r["fieldvalue"] + "").Trim();
        // A literal wrapped in single quotes loses them and has its doubled quotes undone, so
        // 'it''s' becomes it's; anything else, a lone quote included, is written as sent.
        object v = lit.Length > 1 && lit[0] == '\'' && lit[lit.Length - 1] == '\'' ? lit.Substring(1, lit.Length - 2).Replace("''", "'") : lit;
        if (Db.Write(c, tb, new Dictionary<string, object> { { f, v } }, r["idname"] + "", r["idvalue"] + "") == 0) return "err:找不到记录: " + r["idvalue"];
        if (employee && Db.Cols(c, "employee").ContainsKey(f))
            Db.Exec(c, "update employee set " + f + "=@p0 where empid=(select empid from " + tb + " where seqid=@p1)", Db.V(v, Db.Cols(c, tb)[f]), r["idvalue"] + "");
        return "OK";
    }
}
