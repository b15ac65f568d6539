/*
 * Holds one status entry: a code, a description, two flags, and five colour and font strings. All
 * are plain get/set values with no conversion into drawing types.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities
{
	public class ProjectStatus : BusinessEntity
	{
        #region Private Class Variables
        private int _ID = 0;
        /// <summary>
        /// StatusCode, Description and the five display strings have no initializer, so a new
        /// instance returns null from them, unlike PhoneStatus, whose strings start empty.
        /// </summary>
        private string _StatusCode;
        private string _Description;
        /// <summary>
        /// IsActive and OpenProjectsList have no initializer and so start false.
        /// </summary>
        private Boolean _IsActive;
        private Boolean _OpenProjectsList;
        /// <summary>
        /// Colour and font values stay as raw strings, and no format is checked here.
        /// </summary>
        private string _BackColor1;
        private string _BackColor2;
        private string _ForeColor;
        private string _Font;
        private string _FontStyle;
        #endregion
		public ProjectStatus()
		{}

		#region Public Acess Properties
		public int ID
		{
			get { return _ID; }
			set { _ID = value; }
		}
		public String StatusCode
		{
			get { return _StatusCode; }
			set { _StatusCode = value; }
		}
		public String Description
		{
			get { return _Description; }
			set { _Description = value; }
		}
		public Boolean IsActive
		{
			get { return _IsActive; }
			set { _IsActive = value; }
		}
		public Boolean OpenProjectsList
		{
			get { return _OpenProjectsList; }
			set { _OpenProjectsList = value; }
		}
		public String BackColor1
		{
			get { return _BackColor1; }
			set { _BackColor1 = value; }
		}
		public String BackColor2
		{
			get { return _BackColor2; }
			set { _BackColor2 = value; }
		}
		public String ForeColor
		{
			get { return _ForeColor; }
			set { _ForeColor = value; }
		}
		public String Font
		{
			get { return _Font; }
			set { _Font = value; }
		}
		public String FontStyle
		{
			get { return _FontStyle; }
			set { _FontStyle = value; }
		}
		#endregion
	}
}
