// Stand-in for the maker's hr_service ApproveData web service: approving delivery notes.
using System.Collections.Generic;
using System.Data;

public partial class ApproveData
{
    // The listed notes ("12:15:") not yet approved are approved; their lines leave the note's warehouse
    // (stronhand) as 送货 movements (strinout), and the client owes the note's total: a receivable bill
    // (accclient, ticketno = the note's number) with the note's lines (accclient_s). "Y:<count>" when any was.
    static string ApproveShip(string user, string pw, string ids)
    {
        return Db.Do(user, pw, c =>
        {
            var a = new List<object>();
            var notes = Db.Table(c, "ship", "select shipno,shipdate,strid from ship where approve=0 and seqid in " + Db.In(ids, a), a.ToArray());
            foreach (DataRow s in notes.Rows)
            {
                Db.Exec(c, "update ship set approve=1,appuser=@p0 where shipno=@p1", user, s["shipno"]);
                Db.Exec(c, "insert into accclient (code,shortname,ticketno,invoice,accdate,descn,accrec,coin,paymode) " +
                    "select code,shortname,shipno,invoice,shipdate,'送货',totamount,coin,paymode from ship where shipno=@p0", s["shipno"]);
                Db.Exec(c, "insert into accclient_s (ticketno,seq,itemno,descn,qty,totqty,unit,amount) " +
                    "select shipno,seq,itemno,descn,qty,qty,unit,amount from ship_s where shipno=@p0", s["shipno"]);
                foreach (DataRow l in Db.Table(c, "ship_s", "select itemno,unit,sum(qty) as qty from ship_s where shipno=@p0 group by itemno,unit", s["shipno"]).Rows)
                {
                    if (Db.Exec(c, "update stronhand set recqty=recqty-@p0 where itemno=@p1 and unit=@p2 and strid=@p3", l["qty"], l["itemno"], l["unit"], s["strid"]) == 0)
                        Db.Exec(c, "insert into stronhand (itemno,unit,strid,recqty) values (@p1,@p2,@p3,-@p0)", l["qty"], l["itemno"], l["unit"], s["strid"]);
                    Db.Exec(c, "insert into strinout (formtype,formno,formdate,idate,itemno,unit,strid,outqty,username) " +
                        "values ('送货',@p0,@p1,datetime('now','localtime'),@p2,@p3,@p4,@p5,@p6)", s["shipno"], s["shipdate"], l["itemno"], l["unit"], s["strid"], l["qty"], user);
                }
            }
            return notes.Rows.Count > 0 ? "Y:" + notes.Rows.Count : "N:没有可批核的送货单";
        });
    }
}
