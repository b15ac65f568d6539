/*
 * Serializes a grid's full view layout to XML and upserts it as a Layout record keyed by layout
 * name and upper-cased form name, with the form's size, position and two flags, then writes an
 * audit entry only when the save succeeds.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using DevExpress.XtraReports.UI;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;
using DevExpress.XtraGrid;
using System.IO;
using DevExpress.Utils;

namespace NorlaVio.UserInterface
{
    public class FormUtils
    {
        public static Boolean SaveLayout(String layName, GridControl xdg, String formName, int width, int height, int x, int y, Object AllRecords = null, Object Refresh = null)
        {
            // Get Current GridView Layout
            MemoryStream ms = new MemoryStream();
            xdg.MainView.SaveLayoutToStream(ms, OptionsLayoutBase.FullLayout);
            // Rewinds to the start of what was just written; without it ReadToEnd would read
            // nothing.
            ms.Position = 0;
            StreamReader sr = new StreamReader(ms);
            string xml = sr.ReadToEnd();

            Layout l;
            // Matches on layout name and upper-cased form name; if several records match, only the
            // first is updated.
            List<Layout> found = NorlaVio.BusinessLogicLayer.Layouts.FindBy(Constants.LayoutFields.LayoutName, "=", layName, Constants.LayoutFields.LayoutType, "=", formName.ToUpper());
            if (found.Count > 0)
            {
                l = found[0];
            }
            else
            {
                l = new Layout();
            }
            l.EmpID = GlobalVars.gintUserID;
            l.FileName = String.Empty;
            l.LayoutName = layName;
            l.LayoutType = formName.ToUpper();
            l.XMLFile = xml;
            l.FormWidth = width;
            l.FormHeight = height;
            l.FormX = x;
            l.FormY = y;
            // Convert.ToBoolean turns a null argument into false, so omitted options are stored as
            // false.
            l.AllRecords = Convert.ToBoolean(AllRecords);
            l.Refresh = Convert.ToBoolean(Refresh);

            //SAVE
            if (NorlaVio.BusinessLogicLayer.Layouts.Save(ref l))
            {
                //AUDIT
                NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("Save Layout: " + l.LayoutName,
                    NorlaVio.BusinessLogicLayer.GlobalVars.gintUserID);
                return true;
            }
            else
            {
                // A failed save returns false and writes no audit entry.
                return false;
            }


        }

    }


}
