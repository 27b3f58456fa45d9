// Stand-in for the maker's hr_service InsertData web service (insertdata.asmx): a client's receipt or payment.
using System;
using System.Collections.Generic;
using System.Web.Services;

public partial class InsertData
{
    // A receipt of TotAccRec_Now from client Code on the ledger rows of MyStr ("seqid,amount:" each).
    [WebMethod]
    public string InsertAccClientRec(string UserId, string Password, string Code, string FormNo, string AccDate, string PayMode,
        string InsuAmount, string TotInsuAmount, string Remk, string OprUser, string TotAccRec_Now, string MyStr)
    {
        return Settle(UserId, Password, "accrec", Code, FormNo, AccDate, PayMode, InsuAmount, Remk, OprUser, TotAccRec_Now, MyStr);
    }

    // A payment of TotAccPay_Now to client Code, as InsertAccClientRec.
    [WebMethod]
    public string InsertAccClientPay(string UserId, string Password, string Code, string FormNo, string AccDate, string PayMode,
        string InsuAmount, string TotInsuAmount, string Remk, string OprUser, string TotAccPay_Now, string MyStr)
    {
        return Settle(UserId, Password, "accpay", Code, FormNo, AccDate, PayMode, InsuAmount, Remk, OprUser, TotAccPay_Now, MyStr);
    }

    // Settlement FormNo (accclienthis, its paymentid), a clientpaymenthis row for each ledger row paid, and
    // the paid part of that row (accreced / accpayed) raised; col is accrec or accpay.
    static string Settle(string user, string pw, string col, string code, string formNo, string accDate, string payMode,
        string insu, string remk, string oprUser, string total, string rows)
    {
        return Db.Do(user, pw, c =>
        {
            if (Db.Blank(formNo)) throw new Exception("凭证单号不能为空");
            if (Db.Value(c, "select seqid from accclienthis where paymentid=@p0", formNo) != null) throw new Exception("凭证单号已存在: " + formNo);
            double sum = 0;
            foreach (var item in (rows ?? "").Split(new[] { ':' }, StringSplitOptions.RemoveEmptyEntries))
            {
                var p = item.Split(',');
                double amount = Db.Num(p[1]);
                if (amount <= 0) continue;
                var ticket = Db.Value(c, "select ticketno from accclient where seqid=@p0 and code=@p1 and ifnull(" + col + ",0)-ifnull(" + col + "ed,0)>=@p2-0.000001", long.Parse(p[0]), code, amount);
                if (ticket == null) throw new Exception("超出未结金额: " + p[0]);
                Db.Exec(c, "update accclient set " + col + "ed=ifnull(" + col + "ed,0)+@p0 where seqid=@p1", amount, long.Parse(p[0]));
                Db.Exec(c, "insert into clientpaymenthis (paymentid,ticketno," + col + ") values (@p0,@p1,@p2)", formNo, ticket, amount);
                sum += amount;
            }
            if (sum <= 0) throw new Exception("金额必须大于零");
            if (Math.Abs(sum - Db.Num(total)) > 0.000001) throw new Exception("分配金额与本次金额不符");
            Db.Write(c, "accclienthis", new Dictionary<string, object> { { "code", code }, { "accdate", accDate }, { "formnumber", formNo }, { col, sum },
                { "insuamount", insu }, { "paymode", payMode }, { "accuser", oprUser }, { "remk", remk }, { "paymentid", formNo } });
            return "OK";
        });
    }
}
