using System;
using System.Drawing;
using System.Windows.Forms;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Layout helpers the screens use after moving an editor: they bring its button or label along.
    /// </summary>
    public class UIUtils
    {
        /// <summary>
        /// Puts the button on the editor's row, just left of it.
        /// </summary>
        public static void SetControlPointX(Control editor, Control button)
        {
            button.Location = new Point(editor.Left - button.Width - 2, editor.Top);
        }

        /// <summary>
        /// Puts the label just left of the editor, centred on its first line.
        /// </summary>
        public static void SetLabelPointX(Control editor, Control label)
        {
            label.Location = new Point(editor.Left - label.Width - 4, editor.Top + (Math.Min(editor.Height, 20) - label.Height) / 2);
        }

        /// <summary>
        /// The page of the tab control whose name or caption is the name given; null when there is none.
        /// </summary>
        public static dynamic GetTabPageByName(dynamic tabControl, string name)
        {
            foreach (dynamic page in tabControl.TabPages)
            {
                if (page.Name == name || page.Text == name)
                    return page;
            }
            return null;
        }
    }
}
