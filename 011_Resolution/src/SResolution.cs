/*
 * Sets a form, tab page or user control to a given size and then scales its child controls'
 * positions and sizes by two fixed factors, walking nested Panel and GroupBox containers. Each
 * public entry point sets the outer size and visits the direct children. It sends flex grids to
 * ResizeDatGridView and exact Panel and GroupBox children to ResizeControls or ResizeGropBox,
 * which call each other for deeper nesting. Buttons, labels, link labels and date pickers also get
 * their font multiplied by the caller's font factor. The two factor fields are the only shared
 * state and are not changed, so each result depends only on the controls' current bounds.
 */
using System;
using System.Windows.Forms;
using System.Drawing;
using C1.Win.C1FlexGrid;

namespace Resolution
{
    /// <summary>
    /// Scales a container's children in place from their current bounds. Width and Left are
    /// multiplied by WidthFactor and Top and Height by HeightFactor, so calling any entry point
    /// twice on the same controls compounds the growth.
    /// </summary>
    public class SResolution
    {
        /// <summary>
        /// Multiplies Top and Height; a control at Top 12 with Height 23 ends at Top 20 (19.68
        /// rounded) with Height 38 (37.72 rounded).
        /// </summary>
        double HeightFactor = 1.64;
        /// <summary>
        /// Multiplies Left, Width and each grid column width; Left 12 becomes 16 (16.32 rounded)
        /// and Width 75 becomes 102.
        /// </summary>
        double WidthFactor = 1.36;
      
        /// <summary>
        /// The form is set to exactly Fwidth by Fheight, while its children are scaled by the fixed
        /// factors whatever those two numbers are, so the caller must pick a size that fits the
        /// grown children. FontSize multiplies only the fonts of buttons, labels, link labels and
        /// date pickers found directly or inside nested Panel and GroupBox containers.
        /// </summary>
        public void ScreenResoultion(Form FrmControls, int Fheight, int Fwidth, double FontSize)
      {
            // Errors from any nested call land here and are discarded. For example, a scaled value
            // above 32767 makes Convert.ToInt16 throw, and a font factor that rounds a size down
            // to zero makes the Font constructor throw. Either way the pass stops midway, controls
            // visited so far stay scaled, and the caller gets no sign of it.
            try
            {
              
                // Fwidth goes first because Size takes width before height, the reverse of the
                // parameter order.
                FrmControls.Size = new System.Drawing.Size(Fwidth, Fheight);

                // Only direct children are visited here; deeper levels are reached solely through
                // exact Panel and GroupBox matches.
                foreach (Control c in FrmControls.Controls)
                {

                    // A grid is not excluded from the branches below: after its columns and fonts
                    // change it also falls into the final else and has its own bounds scaled, but
                    // its control font is left alone there.
                    if (c.GetType() == typeof(C1.Win.C1FlexGrid.C1FlexGrid))
                        ResizeDatGridView((C1FlexGrid)c, FontSize);

                    // GetType comparisons match the exact class only, so a control derived from
                    // GroupBox or Panel, such as a FlowLayoutPanel, is scaled as a plain control
                    // and its children keep their old bounds.
                    if (c.GetType() == typeof(GroupBox))
                    {
                        c.Left = Convert.ToInt16(c.Left * WidthFactor);
                        c.Top = Convert.ToInt16(c.Top * HeightFactor);
                        c.Height = Convert.ToInt16(c.Height * HeightFactor);
                        c.Width = Convert.ToInt16(c.Width * WidthFactor);
                        ResizeGropBox((GroupBox)c, FontSize);
                    }
                    else if (c.GetType() == typeof(Panel))
                    {
                        c.Left = Convert.ToInt16(c.Left * WidthFactor);
                        c.Top = Convert.ToInt16(c.Top * HeightFactor);
                        c.Height = Convert.ToInt16(c.Height * HeightFactor);
                        c.Width = Convert.ToInt16(c.Width * WidthFactor);
                        ResizeControls((Panel)c, FontSize);
                    }
                    else
                    {
                        // Any control that is not an exact GroupBox or Panel gets its bounds
                        // scaled here, including containers of other types, whose contents are not
                        // visited.
                        c.Left = Convert.ToInt16(c.Left * WidthFactor);
                        c.Top = Convert.ToInt16(c.Top * HeightFactor);
                        c.Height = Convert.ToInt16(c.Height * HeightFactor);
                        c.Width = Convert.ToInt16(c.Width * WidthFactor);


                        if (c.GetType() == typeof(Button) || c.GetType() == typeof(Label) || c.GetType() == typeof(LinkLabel) || c.GetType() == typeof(DateTimePicker))
                        {
                            // The product is rounded to a whole point size; 8.25 times 1.2 gives
                            // 9.9, which becomes 10. The new Font keeps only the family name, so
                            // bold, italic or underline on the old font is not carried over.
                            uint size = Convert.ToUInt16(c.Font.Size * FontSize);
                            c.Font = new Font(c.Font.Name, size);
                        }

                    }


                }
            }
            catch (Exception)
            {
            }
        }

        //-----------Control has controls-----------
        void ResizeControls(Panel pnl, double panelFont)
        {
            // Recurses into exact Panel and GroupBox children, and scales grids as the top-level
            // pass does.
            foreach (Control cntrlPanel in pnl.Controls)
            {
                // As in the top-level pass, a grid here also reaches the final else and has its
                // bounds scaled.
                if (cntrlPanel.GetType() == typeof(C1.Win.C1FlexGrid.C1FlexGrid))
                    ResizeDatGridView((C1FlexGrid)cntrlPanel, panelFont);

                // Nested containers get their bounds scaled before their own children are visited,
                // so each level grows once per call.
                if (cntrlPanel.GetType() == typeof(Panel) || cntrlPanel.GetType() == typeof(GroupBox))
                {
                    cntrlPanel.Left = Convert.ToInt16(cntrlPanel.Left * WidthFactor);
                    cntrlPanel.Top = Convert.ToInt16(cntrlPanel.Top * HeightFactor);
                    cntrlPanel.Height = Convert.ToInt16(cntrlPanel.Height * HeightFactor);
                    cntrlPanel.Width = Convert.ToInt16(cntrlPanel.Width * WidthFactor);

                    if (cntrlPanel.GetType() == typeof(GroupBox))
                        ResizeGropBox((GroupBox)cntrlPanel, panelFont);
                    else
                        ResizeControls((Panel)cntrlPanel, panelFont);
                }
                else
                {
                    cntrlPanel.Left = Convert.ToInt16(cntrlPanel.Left * WidthFactor);
                    cntrlPanel.Top = Convert.ToInt16(cntrlPanel.Top * HeightFactor);
                    cntrlPanel.Height = Convert.ToInt16(cntrlPanel.Height * HeightFactor);
                    cntrlPanel.Width = Convert.ToInt16(cntrlPanel.Width * WidthFactor);


                    if (cntrlPanel.GetType() == typeof(Button) || cntrlPanel.GetType() == typeof(Label) || cntrlPanel.GetType() == typeof(LinkLabel) || cntrlPanel.GetType() == typeof(DateTimePicker))
                    {
                        // Uses the same whole-point rounding and name-only Font as the top-level
                        // pass, with the font factor passed down unchanged from the entry point.
                        uint FSize = Convert.ToUInt16(cntrlPanel.Font.Size * panelFont);
                        cntrlPanel.Font = new Font(cntrlPanel.Font.Name, FSize);
                    }
                }
            }
        }

        //---------GroupBox Controls Resizing------
        void ResizeGropBox(GroupBox GB, double BoxFont)
        {
            // Recurses into exact GroupBox and Panel children, and scales grids as the top-level
            // pass does.
            foreach (Control c in GB.Controls)
            {
                // Grids inside a group box are handled as in ResizeControls, then scaled as plain
                // controls below.
                if (c.GetType() == typeof(C1.Win.C1FlexGrid.C1FlexGrid))
                    ResizeDatGridView((C1FlexGrid)c, BoxFont);

                // A GroupBox nested in a GroupBox recurses back into this method, and a Panel
                // hands over to ResizeControls, so any mix of the two is walked to full depth.
                if (c.GetType() == typeof(GroupBox) || c.GetType() == typeof(Panel))
                {
                    c.Left = Convert.ToInt16(c.Left * WidthFactor);
                    c.Top = Convert.ToInt16(c.Top * HeightFactor);
                    c.Height = Convert.ToInt16(c.Height * HeightFactor);
                    c.Width = Convert.ToInt16(c.Width * WidthFactor);
                    if (c.GetType() == typeof(GroupBox))
                        ResizeGropBox((GroupBox)c, BoxFont);
                    else
                        ResizeControls((Panel)c, BoxFont);
                }
                else
                {
                    c.Left = Convert.ToInt16(c.Left * WidthFactor);
                    c.Top = Convert.ToInt16(c.Top * HeightFactor);
                    c.Height = Convert.ToInt16(c.Height * HeightFactor);
                    c.Width = Convert.ToInt16(c.Width * WidthFactor);

                    if (c.GetType() == typeof(Button) || c.GetType() == typeof(Label) || c.GetType() == typeof(GroupBox) || c.GetType() == typeof(LinkLabel) || c.GetType() == typeof(DateTimePicker))
                    {
                        uint FSize = Convert.ToUInt16(c.Font.Size * BoxFont);
                        c.Font = new Font(c.Font.Name, FSize);
                    }

                }
            }
        }

        //---------End Groupbox Resizing--------

        public void TabResolution(TabPage FrmControls, int Fheight, int Fwidth, double FontSize)
        {
            try
            {
              
                // Follows the same flow as ScreenResoultion, with a TabPage as the root: the
                // page's own size is set to Fwidth by Fheight before its children are scaled.
                FrmControls.Size = new System.Drawing.Size(Fwidth, Fheight);

                foreach (Control c in FrmControls.Controls)
                {

                    if (c.GetType() == typeof(C1.Win.C1FlexGrid.C1FlexGrid))
                        ResizeDatGridView((C1FlexGrid)c, FontSize);

                    if (c.GetType() == typeof(GroupBox))
                    {
                        c.Left = Convert.ToInt16(c.Left * WidthFactor);
                        c.Top = Convert.ToInt16(c.Top * HeightFactor);
                        c.Height = Convert.ToInt16(c.Height * HeightFactor);
                        c.Width = Convert.ToInt16(c.Width * WidthFactor);
                        ResizeGropBox((GroupBox)c, FontSize);
                    }
                    else if (c.GetType() == typeof(Panel))
                    {
                        c.Left = Convert.ToInt16(c.Left * WidthFactor);
                        c.Top = Convert.ToInt16(c.Top * HeightFactor);
                        c.Height = Convert.ToInt16(c.Height * HeightFactor);
                        c.Width = Convert.ToInt16(c.Width * WidthFactor);
                        ResizeControls((Panel)c, FontSize);
                    }
                    else
                    {
                        c.Left = Convert.ToInt16(c.Left * WidthFactor);
                        c.Top = Convert.ToInt16(c.Top * HeightFactor);
                        c.Height = Convert.ToInt16(c.Height * HeightFactor);
                        c.Width = Convert.ToInt16(c.Width * WidthFactor);


                        if (c.GetType() == typeof(Button) || c.GetType() == typeof(Label) || c.GetType() == typeof(LinkLabel) || c.GetType() == typeof(DateTimePicker))
                        {
                            uint size = Convert.ToUInt16(c.Font.Size * FontSize);
                            c.Font = new Font(c.Font.Name, size);
                        }

                    }


                }
            }
            catch (Exception)
            {
            }
        }

       

        public void ScreenResoultion_USERCONTROL(UserControl FrmControls, int Fheight, int Fwidth, double FontSize)
        {
            try
            {

                // A user control placed on a form is only scaled as a plain control by the form's
                // pass, and its children are not visited there, so this entry point is what scales
                // its contents.
                FrmControls.Size = new System.Drawing.Size(Fwidth, Fheight);

                foreach (Control c in FrmControls.Controls)
                {

                    if (c.GetType() == typeof(C1.Win.C1FlexGrid.C1FlexGrid))
                        ResizeDatGridView((C1FlexGrid)c, FontSize);

                    if (c.GetType() == typeof(GroupBox))
                    {
                        c.Left = Convert.ToInt16(c.Left * WidthFactor);
                        c.Top = Convert.ToInt16(c.Top * HeightFactor);
                        c.Height = Convert.ToInt16(c.Height * HeightFactor);
                        c.Width = Convert.ToInt16(c.Width * WidthFactor);
                        ResizeGropBox((GroupBox)c, FontSize);
                    }
                    else if (c.GetType() == typeof(Panel))
                    {
                        c.Left = Convert.ToInt16(c.Left * WidthFactor);
                        c.Top = Convert.ToInt16(c.Top * HeightFactor);
                        c.Height = Convert.ToInt16(c.Height * HeightFactor);
                        c.Width = Convert.ToInt16(c.Width * WidthFactor);
                        ResizeControls((Panel)c, FontSize);
                    }
                    else
                    {
                        c.Left = Convert.ToInt16(c.Left * WidthFactor);
                        c.Top = Convert.ToInt16(c.Top * HeightFactor);
                        c.Height = Convert.ToInt16(c.Height * HeightFactor);
                        c.Width = Convert.ToInt16(c.Width * WidthFactor);


                        if (c.GetType() == typeof(Button) || c.GetType() == typeof(Label) || c.GetType() == typeof(LinkLabel) || c.GetType() == typeof(DateTimePicker))
                        {
                            uint size = Convert.ToUInt16(c.Font.Size * FontSize);
                            c.Font = new Font(c.Font.Name, size);
                        }

                    }
                }
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Widens each column by WidthFactor and shrinks the fixed, normal and alternate style
        /// fonts to 0.93 of their size, rounded to whole points. Each further call widens and
        /// shrinks again.
        /// </summary>
        void ResizeDatGridView(C1FlexGrid  Grd, double GridFont)
        {
            // The column count is read once, and the loop covers indexes 0 to colCount - 1, so a
            // grid with no columns goes straight to the fonts. A column of width 80 becomes 109
            // (108.8 rounded).
            int colCount = Grd.Cols.Count;

            for (int x = 0; x <= colCount - 1; x++)
            {
                Grd.Cols[x].Width = Convert.ToInt16(Grd.Cols[x].Width * WidthFactor);
            }
            // Fixed is rebuilt first, and the two lines after it take their font name from this
            // new Fixed font, so normal and alternate cells end up in the fixed rows' font family.
            // A 9-point font becomes 8 (8.37 rounded).
            Grd.Styles.Fixed.Font = new Font(Grd.Styles.Fixed.Font.Name, Convert.ToInt16(Grd.Styles.Fixed.Font.Size * 0.93));
            Grd.Styles.Normal.Font = new Font(Grd.Styles.Fixed.Font.Name, Convert.ToInt16(Grd.Styles.Normal.Font.Size * 0.93));
            Grd.Styles.Alternate.Font = new Font(Grd.Styles.Fixed.Font.Name, Convert.ToInt16(Grd.Styles.Alternate.Font.Size * 0.93));
        }
    }
}
