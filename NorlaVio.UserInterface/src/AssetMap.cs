 /*
  * Shows a maximized map with a red flag pushpin for each piece of equipment that has coordinates.
  * The caller passes the equipment list to the constructor, and the Load handler does the rest: it
  * asks for confirmation above 1000 items, adds a vector layer of pushpins, applies the zoom level
  * from the map preferences, and centres the map on the saved centre preference, or on the last
  * plotted asset when no centre is saved.
  */
 using System;
 using System.Collections.Generic;
 using System.Windows.Forms;
 using DevExpress.XtraEditors;
 using DevExpress.XtraMap;
 using NorlaVio.BusinessLogicLayer;
 using NorlaVio.BusinessEntities;
 
 
 namespace NorlaVio.UserInterface
 {
     public partial class AssetMap : DevExpress.XtraEditors.XtraForm
     {
         /// <summary>
         /// Holds the caller's own list, not a copy, so clearing it in Load also empties the list
         /// the caller passed in.
         /// </summary>
         private List<Equipment> assets;
 
         public AssetMap(List<Equipment> equip)
         {
             InitializeComponent();
             assets = equip;
         }
 
         private void AssetMap_Load(object sender, EventArgs e)
         {
             // Only more than 1000 entries, so 1001 or above, triggers the confirmation, whose
             // default button is No.
             if (assets.Count > 1000)
             {
                 if (XtraMessageBox.Show("There are more than 1000 assets to flag. This may take a while.", "Do you want to continue?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.No)
                 {
                     assets.Clear();
                     assets = null;
                     // Close is queued with BeginInvoke so that it runs after the Load handler has
                     // returned rather than inside it.
                     this.BeginInvoke(new MethodInvoker(this.Close));
                     return;
                 }
             }
 
             // One bitmap, read from the process's current working directory, is shared by every
             // pushpin.
             System.Drawing.Bitmap bmp = new System.Drawing.Bitmap(Environment.CurrentDirectory.ToString() + "\\Flag_redHS.png");
             ImageTilesLayer imageLayer = new ImageTilesLayer();
             mapControl.Layers.Add(imageLayer);
             VectorItemsLayer markerLayer = new VectorItemsLayer();
             mapControl.Layers.Add(markerLayer);
             // The zoom preference replaces the level of 10 set in the designer.
             mapControl.ZoomLevel = Convert.ToInt32(NorlaVio.BusinessLogicLayer.Map_Prefs.GetField(Constants.Map_PrefsFields.MapZoomLevel));
 
             mapControl.SuspendLayout();
             // A failed coordinate conversion ends the loop, so assets after it get no pin; the
             // error text is shown and loading carries on with the centre preference.
             try
             {
                 double lattitude, longitude;
                 GeoPoint wo_point;
                 MapPushpin marker;
                 foreach (Equipment equip in assets)
                 {
                     // Entries with blank coordinates or a latitude of exactly "0" are skipped,
                     // while "0.0" would still pass this test.
                     if (!string.IsNullOrWhiteSpace(equip.Latitude) && !string.IsNullOrWhiteSpace(equip.Longtitude) && equip.Latitude != "0")
                     {
                         lattitude = Convert.ToDouble(equip.Latitude);
                         longitude = Convert.ToDouble(equip.Longtitude);
                         wo_point = new GeoPoint(lattitude, longitude);
                         marker = new MapPushpin();
                         marker.Image = bmp;
                         marker.Location = wo_point;
                         markerLayer.Items.Add(marker);
                         // Each plotted asset recentres the map, so the last valid one decides the
                         // centre unless the saved preference below overrides it.
                         mapControl.CenterPoint = new GeoPoint(lattitude, longitude);
                     }
                 }
             }
             catch (Exception ex)
             {
                 System.Windows.Forms.MessageBox.Show(ex.Message);
             }
 
             // The saved centre is split on a comma as "lat,lon", so for example "51.5,-0.12"
             // becomes GeoPoint(51.5, -0.12).
             if (!string.IsNullOrWhiteSpace(Convert.ToString(Map_Prefs.GetField(Constants.Map_PrefsFields.MapCentreLocation))))
             {
                 string place = Convert.ToString(Map_Prefs.GetField(Constants.Map_PrefsFields.MapCentreLocation));
                 string[] coordinates = place.Split(',');
                 double lat = Convert.ToDouble(coordinates[0]);
                 double lon = Convert.ToDouble(coordinates[1]);
                 mapControl.CenterPoint = new GeoPoint(lat, lon);
             }
 
             this.mapControl.ResumeLayout();
         }
 
         private void mapControl_MouseDoubleClick(object sender, System.Windows.Forms.MouseEventArgs e)
         {
 
         }
     }
 }
