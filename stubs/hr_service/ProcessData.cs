// Stand-in for the maker's hr_service ProcessData web service (processdata.asmx).
using System;
using System.Data;
using System.IO;
using System.Web.Services;

[WebService(Namespace = "http://tempuri.org/")]
public partial class ProcessData : WebService
{
    // Locks (approve) or unlocks (reapprove) the salary or checkin data of a month.
    [WebMethod]
    public string ApproveSalary(string UserId, string Password, string type, int year, int month, string action)
    {
        return Db.Do(UserId, Password, c =>
        {
            if (type != "salary" && type != "checkin") return "err:类型无效: " + type;
            if (action != "approve" && action != "reapprove") return "err:操作无效: " + action;
            if (Db.Num(Db.Value(c, "select count(*) from salary where salyear=@p0 and salmonth=@p1", year, month)) == 0)
                return "找不到" + year + "年" + month + "月的工资记录";
            int flag = action == "approve" ? 1 : 0;
            if (Db.Exec(c, "update approvesalary set " + type + "=@p2 where salyear=@p0 and salmonth=@p1", year, month, flag) == 0)
                Db.Exec(c, "insert into approvesalary (salyear,salmonth," + type + ") values (@p0,@p1,@p2)", year, month, flag);
            return "OK";
        });
    }

    // The group (owned by the user) gets the employees (empid) of table groupDs as its members.
    [WebMethod]
    public string CreateEmpGroup(string UserId, string Password, string groupName, DataSet ds)
    {
        return Db.Do(UserId, Password, c =>
        {
            if (Db.Blank(groupName)) return "err:组名不能为空";
            if (Db.Exec(c, "update empgroup set username=@p1 where groupname=@p0", groupName, UserId) == 0)
                Db.Exec(c, "insert into empgroup (groupname,username) values (@p0,@p1)", groupName, UserId);
            Db.Exec(c, "delete from empGroup_s where groupname=@p0", groupName);
            foreach (DataRow r in ds.Tables[0].Rows)
                Db.Exec(c, "insert into empGroup_s (groupname,empid) values (@p0,@p1)", groupName, r["empid"] + "");
            return "OK:" + ds.Tables[0].Rows.Count;
        });
    }

    [WebMethod]
    public string AcceptImageFiles(string UserId, string Password, byte[] bytes, string HttpPathSubDirectory, string CustomerDirectory, string destFileName, string fileExtension)
    {
        return Db.Do(UserId, Password, c => Db.SaveImage(c, bytes, HttpPathSubDirectory, CustomerDirectory, destFileName));
    }

    // The bytes of the file recorded in UploadImageInfo row imageTableId.
    [WebMethod]
    public byte[] SendImageFiles(string UserId, string Password, string imageTableId)
    {
        return Db.Run(UserId, Password, c => File.ReadAllBytes(Path.Combine(Db.Root, "App_Data",
            (string)Db.Value(c, "select filepath from UploadImageInfo where seqid=@p0", imageTableId) ?? throw new Exception("找不到图片: " + imageTableId))));
    }
}
