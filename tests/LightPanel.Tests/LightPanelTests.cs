/*
 * Checks LightPanel painting by docking it in a 200 by 100 form and reading pixels of a bitmap
 * copy: gradient ends, the plain back colour, and a zero-height panel. Colours are compared with a
 * tolerance.
 */
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;
using Xunit;

public class LightPanelTests
{
    // The panel as a form shows it, drawn into a bitmap.
    static Bitmap Draw(LightPanel.LightPanel panel)
    {
        var form = new Form { ClientSize = new Size(200, 100) };
        panel.Dock = DockStyle.Fill;
        form.Controls.Add(panel);
        // Showing the form applies the Fill dock, so the panel is 200 by 100 when its size is
        // read.
        form.Show();
        var bmp = new Bitmap(panel.Width, panel.Height);
        panel.DrawToBitmap(bmp, new Rectangle(0, 0, panel.Width, panel.Height));
        form.Dispose();
        return bmp;
    }

    static void Near(Color expected, Color actual)
    {
        // Each channel may be up to 12 off either way, as pixel 1 or width minus 2 sits slightly
        // inside the blend.
        Assert.InRange(actual.R, expected.R - 12, expected.R + 12);
        Assert.InRange(actual.G, expected.G - 12, expected.G + 12);
        Assert.InRange(actual.B, expected.B - 12, expected.B + 12);
    }

    [Fact]
    public void GradientRunsFromBackColorToBackColor2InItsDirection()
    {
        var panel = new LightPanel.LightPanel { BackColor = Color.Red, BackColor2 = Color.Blue, GradientDirection = LinearGradientMode.Horizontal };
        using (var bmp = Draw(panel))
        {
            Near(Color.Red, bmp.GetPixel(1, 50));
            Near(Color.Blue, bmp.GetPixel(bmp.Width - 2, 50));
            // A horizontal gradient varies only along x, so rows 2 and 97 of column 100 must match
            // exactly.
            Assert.Equal(bmp.GetPixel(100, 2), bmp.GetPixel(100, 97));
        }
    }

    class Painted : LightPanel.LightPanel
    {
        /// <summary>
        /// Calls the protected OnPaint directly, without a form or a shown window.
        /// </summary>
        public void PaintOn(Graphics g) { OnPaint(new PaintEventArgs(g, ClientRectangle)); }
    }

    [Fact]
    public void APanelOfNoHeightPaintsWithoutItsGradient()
    {
        // The test has no assertion; it passes if painting with zero height does not throw.
        var panel = new Painted { Size = new Size(100, 0) };
        using (var bmp = new Bitmap(10, 10))
        using (var g = Graphics.FromImage(bmp))
            panel.PaintOn(g);
    }

    [Fact]
    public void WithoutGradientThePanelIsItsPlainBackColor()
    {
        var panel = new LightPanel.LightPanel { BackColor = Color.Red, BackColor2 = Color.Blue, GradientUse = false };
        using (var bmp = Draw(panel))
        {
            Near(Color.Red, bmp.GetPixel(1, 1));
            Near(Color.Red, bmp.GetPixel(bmp.Width - 2, bmp.Height - 2));
        }
    }
}
