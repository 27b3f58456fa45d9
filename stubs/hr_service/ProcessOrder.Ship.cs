// Stand-in for the maker's hr_service ProcessOrder web service: the delivery note (frmShipAdd).
using System;
using System.Data;
using Mono.Data.Sqlite;

public partial class ProcessOrder
{
    // Head "ship" and lines "ship_s" (keyed by itemnoid, tied to the note by its seqid; the lines replace the note's old ones). A new note's number, when
    // not typed, is SH, the day and 3 digits; an approved note can't change. Answers "OK:" and the note's number.
    static string SaveShip(SqliteConnection c, string user, bool addMode, DataRow h, DataSet dtDs)
    {
        var v = Db.Row(h);
        string no = (v["shipno"] + "").Trim();
        if (Db.Value(c, "select code from client where code=@p0", v["code"] + "") == null) return "err:找不到客户: " + v["code"];
        if (addMode)
        {
            if (no == "")
            {
                string pre = "SH" + DateTime.Today.ToString("yyyyMMdd"), last = Db.Value(c, "select max(shipno) from ship where shipno like @p0", pre + "___") as string;
                no = pre + ((last == null ? 0 : int.Parse(last.Substring(pre.Length))) + 1).ToString("000");
            }
            else if (Db.Value(c, "select seqid from ship where shipno=@p0", no) != null) return "err:送货单号已存在: " + no;
            v["shipno"] = no;
            v["idate"] = DateTime.Today;
            v["username"] = user;
            Db.Write(c, "ship", v);
        }
        else
        {
            var old = Db.Table(c, "ship", "select shipno,approve from ship where seqid=@p0", v["seqid"] + "");
            if (old.Rows.Count == 0) return "err:找不到送货单: " + v["seqid"];
            if (Convert.ToBoolean(old.Rows[0]["approve"])) return "err:已批核的送货单不能修改";
            no = old.Rows[0]["shipno"] + "";
            v["shipno"] = no;
            Db.Write(c, "ship", v, "seqid", v["seqid"] + "");
            Db.Exec(c, "delete from ship_s where shipno=@p0", no);
        }
        int seq = 0;
        foreach (DataRow r in dtDs.Tables[0].Rows)
        {
            var l = Db.Row(r);
            if (Db.Value(c, "select seqid from inventory where itemno=@p0", l["itemno"] + "") == null) throw new Exception("找不到商品: " + l["itemno"]);
            l.Remove("itemnoid");
            l["shipno"] = no;
            l["seq"] = ++seq;
            Db.Write(c, "ship_s", l);
        }
        Db.Exec(c, "update ship_s set seqid=(select seqid from ship where shipno=@p0) where shipno=@p0", no);
        return "OK:" + no;
    }
}
