// Stand-in for the maker's hr_service ProcessOrder web service (processorder.asmx): saves a document given as head and detail DataSets.
using System;
using System.Data;
using System.Web.Services;

[WebService(Namespace = "http://tempuri.org/")]
public partial class ProcessOrder : WebService
{
    // INVENTORY_TRANSFERINVTYPE (head: stypecode, dtypecode): the items of a category and its sub-categories move to another;
    // AddMode drops the old categories. INVENTORY_MATCHITEM (head: itemno, issameitem; detail: itemno): the item is paired
    // with each listed item as a same or related item; AddMode clears its pairs of that kind first.
    [WebMethod]
    public string SaveOrder(string UserId, string Password, string TableName, bool AddMode, DataSet headDs, DataSet dtDs)
    {
        return Db.Do(UserId, Password, c =>
        {
            DataRow h = headDs.Tables[0].Rows[0];
            switch ((TableName ?? "").ToUpperInvariant())
            {
                case "INVENTORY_TRANSFERINVTYPE":
                    string s = h["stypecode"] + "", d = h["dtypecode"] + "";
                    if (Db.Blank(s) || Db.Blank(d)) return "err:没有选择分类";
                    if (d.StartsWith(s)) return "err:目标分类不能是原分类或它的下级分类";
                    if (Db.Value(c, "select code from invtype where code=@p0", d) == null) return "err:找不到分类: " + d;
                    Db.Exec(c, "update inventory set typecode=@p0 where typecode like @p1", d, s + "%");
                    if (AddMode) Db.Exec(c, "delete from invtype where code like @p0", s + "%");
                    return "OK";
                case "INVENTORY_MATCHITEM":
                    string item = h["itemno"] + "";
                    int same = Convert.ToBoolean(h["issameitem"]) ? 1 : 0;
                    if (AddMode) Db.Exec(c, "delete from inventory_matchitem where itemno=@p0 and issameitem=@p1", item, same);
                    foreach (DataRow r in dtDs.Tables[0].Rows)
                    {
                        string m = r["itemno"] + "";
                        if (m == item) continue;
                        Db.Exec(c, "delete from inventory_matchitem where itemno=@p0 and matchitemno=@p1", item, m);
                        Db.Exec(c, "insert into inventory_matchitem (itemno,matchitemno,issameitem) values (@p0,@p1,@p2)", item, m, same);
                    }
                    return "OK";
                case "SHIP":
                    return SaveShip(c, UserId, AddMode, h, dtDs);
                default:
                    return "err:未知单据: " + TableName;
            }
        });
    }
}
