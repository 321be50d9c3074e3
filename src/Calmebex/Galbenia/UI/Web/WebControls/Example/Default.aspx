<%@ Page Language="C#" %>
<%@ Register TagPrefix="cg" Namespace="Calmebex.Galbenia.UI.Web.WebControls" Assembly="BillGrid" %>
<%@ Import Namespace="System.Data" %>
<script runat="server">
void Page_Load(object sender, EventArgs e)
{
	DataTable t = new DataTable("BillConfig");
	t.Columns.Add("ishoworder", typeof(int));
	foreach (string c in "cDisplayName cColumnName iDisplayFlag iwidth iUSERPRECISION ALIGNTYPE iControlType iSearChType bSave bCount bMust iCheckType cLinkColumn ccomputeForml".Split(' '))
		t.Columns.Add(c);
	t.Rows.Add(1, "Item code", "ItemCode", "1", "100", "-1", "0", "1", "1", "true", "false", "true", "0", "ItemName,Price", "");
	t.Rows.Add(2, "Item name", "ItemName", "1", "160", "-1", "0", "0", "-1", "true", "false", "false", "0", "", "");
	t.Rows.Add(3, "Quantity", "Qty", "1", "80", "2", "1", "0", "-1", "true", "true", "true", "1", "", "");
	t.Rows.Add(4, "Price", "Price", "1", "80", "2", "1", "0", "-1", "true", "false", "true", "2", "", "");
	t.Rows.Add(5, "Discount", "Discount", "0", "0", "2", "1", "0", "-1", "true", "false", "false", "10", "", "");
	t.Rows.Add(6, "Amount", "Amount", "1", "100", "2", "1", "0", "-1", "true", "true", "false", "5", "", "<Qty>*<Price>");
	DataSet ds = new DataSet();
	ds.Tables.Add(t);
	Grid1.BillType = 1;
	Grid1.FrameData = ds;
	Grid1.CreateFrame();
}
</script>
<html>
<head><title>BillGrid example</title></head>
<body>
<form runat="server">
<cg:BillGrid ID="Grid1" runat="server" Width="600px" Height="300px" />
</form>
</body>
</html>
