// Stand-in for the maker's hr_service ProcessData web service (processdata.asmx): the month-end stock balance.
using System;
using System.Data;
using System.Web.Services;

public partial class ProcessData
{
    // Table whereDs (period, prevperiod, datefm, dateto, isprocess). Analyse: the period's monthlyacc rows anew, per item and
    // unit: the closing of prevperiod, the approved deliveries from datefm to dateto, and the stock on hand now as the closing.
    // Approve: the period joins monthlyaccperiod (the list of closed periods) and can't be analysed again.
    [WebMethod]
    public string MonthlyAccProcess(string UserId, string Password, DataSet ds)
    {
        return Db.Do(UserId, Password, c =>
        {
            DataRow w = ds.Tables[0].Rows[0];
            string period = (w["period"] + "").Trim(), prev = (w["prevperiod"] + "").Trim();
            if (period == "" || period == prev) return "err:结存年月无效";
            if (Db.Value(c, "select period from monthlyaccperiod where period=@p0", period) != null) return "err:" + period + " 已审批，不能再分析";
            if (!Convert.ToBoolean(w["isprocess"]))
            {
                if (Db.Value(c, "select period from monthlyacc where period=@p0", period) == null) return "err:" + period + " 还没有结存数据";
                Db.Exec(c, "insert into monthlyaccperiod (period) values (@p0)", period);
                return "OK";
            }
            Db.Exec(c, "delete from monthlyacc where period=@p0", period);
            int n = Db.Exec(c, "insert into monthlyacc (period,itemno,unit,prevonhandqty,onhandqty,shipqty,shipamount,shipgain,shiprejqty,shiprejamount) " +
                "select @p0,itemno,unit,sum(prev),sum(onhand),sum(qty),sum(amount),sum(gain),sum(rej),sum(rejamount) from (" +
                "select itemno,unit,0 as prev,recqty as onhand,0 as qty,0 as amount,0 as gain,0 as rej,0 as rejamount from stronhand " +
                "union all select itemno,unit,onhandqty,0,0,0,0,0,0 from monthlyacc where period=@p1 " +
                "union all select S.itemno,S.unit,0,0,S.qty,S.amount,S.gain,S.rejqty,S.rejqty*S.price from ship as H,ship_s as S " +
                "where S.shipno=H.shipno and H.approve=1 and H.shipdate>=@p2 and H.shipdate<datetime(@p3,'+1 day')) group by itemno,unit",
                period, prev, Db.V(w["datefm"] + "", "datetime"), Db.V(w["dateto"] + "", "datetime"));
            return "OK:" + n;
        });
    }
}
