using System.Data;
using System.Linq;
using System.Web.UI;
using Telerik.Web.UI;
using Xunit;

namespace Stubs.WebUI.Tests
{
    public class RadGridTests
    {
        private static RadGrid BoundGrid()
        {
            var table = new DataTable();
            table.Columns.Add("Name", typeof(string));
            table.Columns.Add("Size", typeof(int));
            foreach (var name in new[] { "c", "a", "e", "b", "d" }) table.Rows.Add(name, name[0] - 'a');

            var grid = new RadGrid { AllowPaging = true, AllowSorting = true };
            grid.MasterTableView.PageSize = 2;
            grid.MasterTableView.DataKeyNames = new[] { "Size" };
            grid.Columns.Add(new GridBoundColumn { DataField = "Name", UniqueName = "Name" });
            grid.DataSource = table;
            grid.DataBind();
            return grid;
        }

        private static string[] Names(RadGrid grid)
        {
            // Each row starts with the expand and row-indicator cells.
            return grid.Items.Select(i => i.Cells[2].Text).ToArray();
        }

        [Fact]
        public void ShowsOnePageOfTheDataInItsOwnOrder()
        {
            RadGrid grid = BoundGrid();

            Assert.Equal(new[] { "c", "a" }, Names(grid));
            Assert.Equal(0, ((GridEditableItem)grid.Items[1]).GetDataKeyValue("Size"));
        }

        [Fact]
        public void HeaderClicksSortAndPagerClicksTurnPages()
        {
            RadGrid grid = BoundGrid();
            var postBack = (IPostBackEventHandler)grid;

            postBack.RaisePostBackEvent("Sort$Name");
            grid.DataBind();
            Assert.Equal(new[] { "a", "b" }, Names(grid));

            postBack.RaisePostBackEvent("Sort$Name");
            grid.DataBind();
            Assert.Equal(new[] { "e", "d" }, Names(grid));

            postBack.RaisePostBackEvent("Page$2");
            grid.DataBind();
            Assert.Equal(new[] { "a" }, Names(grid));
        }
    }
}
