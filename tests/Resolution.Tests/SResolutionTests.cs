using System.Drawing;
using System.Windows.Forms;
using Resolution;
using Xunit;

namespace Resolution.Tests
{
    public class SResolutionTests
    {
        // The till's main screen (037 frmMain) calls ScreenResoultion(Me, 600, 800, 0.78).
        [Fact]
        public void ScreenResoultion_ScalesFormControlsToTheNewResolution()
        {
            using (Form form = new Form())
            {
                Button button = new Button { Bounds = new Rectangle(100, 50, 75, 30), Font = new Font("Microsoft Sans Serif", 12f) };
                Panel panel = new Panel { Bounds = new Rectangle(10, 100, 200, 100) };
                Label inPanel = new Label { Bounds = new Rectangle(20, 10, 50, 20), Font = new Font("Microsoft Sans Serif", 10f) };
                GroupBox group = new GroupBox { Bounds = new Rectangle(250, 100, 200, 100) };
                Button inGroup = new Button { Bounds = new Rectangle(50, 20, 50, 25), Font = new Font("Microsoft Sans Serif", 10f) };
                // A grid in the panel: its columns widen once and its fonts shrink once, whatever its columns.
                C1.Win.C1FlexGrid.C1FlexGrid grid = new C1.Win.C1FlexGrid.C1FlexGrid { Bounds = new Rectangle(0, 40, 150, 50) };
                grid.Cols.Count = 3;
                grid.Cols[1].Width = 100;
                grid.Styles.Normal.Font = new Font("Microsoft Sans Serif", 9f);
                panel.Controls.Add(inPanel);
                panel.Controls.Add(grid);
                group.Controls.Add(inGroup);
                form.Controls.AddRange(new Control[] { button, panel, group });

                new SResolution().ScreenResoultion(form, 600, 800, 0.78);

                Assert.Equal(new Size(800, 600), form.Size);
                Assert.Equal(new Rectangle(136, 82, 102, 49), button.Bounds);
                Assert.Equal(9f, button.Font.Size);                          // 12 * 0.78 = 9.36
                Assert.Equal(new Rectangle(14, 164, 272, 164), panel.Bounds);
                Assert.Equal(new Rectangle(27, 16, 68, 33), inPanel.Bounds);
                Assert.Equal(8f, inPanel.Font.Size);                         // 10 * 0.78 = 7.8
                Assert.Equal(136, grid.Cols[1].Width);
                Assert.Equal(8f, grid.Styles.Normal.Font.Size);              // 9 * 0.93 = 8.37
                Assert.Equal(new Rectangle(340, 164, 272, 164), group.Bounds);
                Assert.Equal(new Rectangle(68, 33, 68, 41), inGroup.Bounds);
            }
        }

        // A value past Int16 stops the pass: controls before it keep their new bounds, the rest
        // stay as they were, and the caller sees no exception.
        [Fact]
        public void ScreenResoultion_StopsAtAValueBeyondInt16()
        {
            using (Form form = new Form())
            {
                Label first = new Label { Bounds = new Rectangle(100, 50, 40, 20) };
                Label far = new Label { Bounds = new Rectangle(30000, 50, 40, 20) };
                Label last = new Label { Bounds = new Rectangle(100, 80, 40, 20) };
                form.Controls.AddRange(new Control[] { first, far, last });

                new SResolution().ScreenResoultion(form, 600, 800, 1);

                Assert.Equal(new Point(136, 82), first.Location);
                Assert.Equal(new Point(100, 80), last.Location);
            }
        }
    }
}
