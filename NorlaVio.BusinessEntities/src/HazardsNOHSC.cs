/*
 * Holds an integer ID, a Description, display settings stored as strings and a System.Drawing
 * Image named Symbol, each behind a plain get and set property on a BusinessEntity subclass.
 */
namespace NorlaVio.BusinessEntities
{
    using System;
    using BrideRa.BusinessTier;
    using BrideRa.BusinessTier.BusinessEntities;
    using System.Drawing;
    using NorlaVio.BusinessEntities;

    public class HazardsNOHSC : BusinessEntity
    {
        public HazardsNOHSC() : base() { } 

    
		private Int32 _ID = default(Int32);
		public Int32 ID
		{
			get { return _ID;}
			set { _ID= value; }
		}
		
		private String _Description = default(String);
		public String Description
		{
			get { return _Description;}
			set { _Description= value; }
		}
		
		/// <summary>
		/// BackColor1, BackColor2, ForeColor, Font and FontStyle are stored as raw strings. Nothing
		/// here parses them into Color or Font objects, so any text is accepted.
		/// </summary>
		private String _BackColor1 = default(String);
		public String BackColor1
		{
			get { return _BackColor1;}
			set { _BackColor1= value; }
		}
		
		private String _BackColor2 = default(String);
		public String BackColor2
		{
			get { return _BackColor2;}
			set { _BackColor2= value; }
		}
		
		private String _ForeColor = default(String);
		public String ForeColor
		{
			get { return _ForeColor;}
			set { _ForeColor= value; }
		}
		
		private String _Font = default(String);
		public String Font
		{
			get { return _Font;}
			set { _Font= value; }
		}
		
		private String _FontStyle = default(String);
		public String FontStyle
		{
			get { return _FontStyle;}
			set { _FontStyle= value; }
		}
		
		/// <summary>
		/// Symbol starts null and keeps whatever Image reference is assigned.
		/// </summary>
		private Image _Symbol = null;
		public Image Symbol
		{
			get { return _Symbol;}
			set { _Symbol= value; }
		}
		
	}
}
