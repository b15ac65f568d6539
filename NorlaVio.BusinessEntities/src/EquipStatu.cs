/*
 * Describes an equipment status by a code and a description, plus display styling held as strings:
 * two background colours, a foreground colour, a font and a font style. Nothing here parses the
 * colour or font strings, so whatever reads them must handle text that names no valid colour or
 * font.
 */
namespace NorlaVio.BusinessEntities
{
    public class EquipStatu : BrideRa.BusinessTier.BusinessEntities.BusinessEntity
    {
        private int _ID;
        /// <summary>
        /// StatusCode is free text. Nothing here enforces uniqueness, case or length.
        /// </summary>
        private string _StatusCode;
        private string _StatusDescription;
        /// <summary>
        /// BackColor1 and BackColor2 are separate strings, both null until set. This class does not
        /// fall back from one to the other when one is empty.
        /// </summary>
        private string _BackColor1;
        private string _BackColor2;
        /// <summary>
        /// ForeColor is held independently of the background colours, so nothing prevents it
        /// matching one of them.
        /// </summary>
        private string _ForeColor;
        /// <summary>
        /// Font and FontStyle are separate strings, so a style can be set without a font and the
        /// reverse.
        /// </summary>
        private string _Font;
        private string _FontStyle;
        
        public int ID
        {
            get
            {
                return _ID;
            }
            set
            {
                _ID = value;
            }
        }
        
        public string StatusCode
        {
            get
            {
                return _StatusCode;
            }
            set
            {
                _StatusCode = value;
            }
        }
        
        public string StatusDescription
        {
            get
            {
                return _StatusDescription;
            }
            set
            {
                _StatusDescription = value;
            }
        }
        
        public string BackColor1
        {
            get
            {
                return _BackColor1;
            }
            set
            {
                _BackColor1 = value;
            }
        }
        
        public string BackColor2
        {
            get
            {
                return _BackColor2;
            }
            set
            {
                _BackColor2 = value;
            }
        }
        
        public string ForeColor
        {
            get
            {
                return _ForeColor;
            }
            set
            {
                _ForeColor = value;
            }
        }
        
        public string Font
        {
            get
            {
                return _Font;
            }
            set
            {
                _Font = value;
            }
        }
        
        public string FontStyle
        {
            get
            {
                return _FontStyle;
            }
            set
            {
                _FontStyle = value;
            }
        }
    }
}
