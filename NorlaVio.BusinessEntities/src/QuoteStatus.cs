/*
 * Describes one quote status: a code, a description, display styling held as strings (two back
 * colours, a fore colour, a font and a font style) and two flags. The colour and font values are
 * kept as raw text that nothing here parses, so an invalid name only surfaces in the code that
 * converts it. Quote holds its status as an int, not as a reference to this type.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Business Entity for QuoteStatus
    /// </summary>
    public class QuoteStatus : BusinessEntity
    {
        private int _ID = 0;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private String _StatusCode = String.Empty;
        public String StatusCode
        {
            get { return _StatusCode; }
            set { _StatusCode = value; }
        }

        private String _Description = String.Empty;
        public String Description
        {
            get { return _Description; }
            set { _Description = value; }
        }

        private String _BackColor1 = String.Empty;
        public String BackColor1
        {
            get { return _BackColor1; }
            set { _BackColor1 = value; }
        }

        private String _BackColor2 = String.Empty;
        public String BackColor2
        {
            get { return _BackColor2; }
            set { _BackColor2 = value; }
        }

        private String _ForeColor = String.Empty;
        public String ForeColor
        {
            get { return _ForeColor; }
            set { _ForeColor = value; }
        }

        private String _Font = String.Empty;
        public String Font
        {
            get { return _Font; }
            set { _Font = value; }
        }

        private String _FontStyle = String.Empty;
        public String FontStyle
        {
            get { return _FontStyle; }
            set { _FontStyle = value; }
        }

        /// <summary>
        /// Both flags start false and the setters accept any value, so a newly built status has
        /// IsActive false until a caller sets it.
        /// </summary>
        private bool _IsActive = false;
        public bool IsActive
        {
            get { return _IsActive; }
            set { _IsActive = value; }
        }

        private bool _OpenQuotesList = false;
        public bool OpenQuotesList
        {
            get { return _OpenQuotesList; }
            set { _OpenQuotesList = value; }
        }

        public QuoteStatus() { }
    }
    
    
}
