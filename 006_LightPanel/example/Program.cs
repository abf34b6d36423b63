// Example of LightPanel: a gradient from BackColor to BackColor2 in GradientDirection, or the plain
// back colour with GradientUse off.
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

/// <summary>
/// Builds a form where a LightPanel changes live: a check box toggles GradientUse, a drop-down list
/// of every LinearGradientMode value sets GradientDirection, and a button swaps BackColor and
/// BackColor2.
/// </summary>
static class Program
{
    static void Main()
    {
        var frm = new Form { Text = "LightPanel", ClientSize = new Size(420, 260) };
        var panel = new LightPanel.LightPanel { Location = new Point(10, 10), Size = new Size(250, 240), BackColor = Color.Gold, BackColor2 = Color.RoyalBlue };
        var gradient = new CheckBox { Text = "GradientUse", Checked = true, Location = new Point(280, 10) };
        gradient.CheckedChanged += (s, e) => panel.GradientUse = gradient.Checked;
        var direction = new ComboBox { Location = new Point(280, 40), Width = 130, DropDownStyle = ComboBoxStyle.DropDownList, DataSource = Enum.GetValues(typeof(LinearGradientMode)) };
        // SelectedItem is a boxed value from the bound enum array, so the cast gives back the
        // chosen mode.
        direction.SelectedIndexChanged += (s, e) => panel.GradientDirection = (LinearGradientMode)direction.SelectedItem;
        var colours = new Button { Text = "Swap colours", Location = new Point(280, 70), Width = 130 };
        // The temporary keeps the first colour, which assigning BackColor first would overwrite.
        colours.Click += (s, e) => { var c = panel.BackColor; panel.BackColor = panel.BackColor2; panel.BackColor2 = c; };
        frm.Controls.AddRange(new Control[] { panel, gradient, direction, colours });
        Application.Run(frm);
    }
}
