/*
 * Defines a shift: its name, start and end times, Active, Display and OnRoster flags, and display
 * styling held as strings for two back colours, a fore colour, a font and a font style. The class
 * only stores these values; nothing converts the colour strings or compares the shift times.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Business Entity for Shift
    /// </summary>
    public class Shift : BusinessEntity
    {
        private int _ID = 0;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private String _ShiftName = String.Empty;
        public String ShiftName
        {
            get { return _ShiftName; }
            set { _ShiftName = value; }
        }

        /// <summary>
        /// Both times are full DateTime values starting at DateTime.MinValue, so callers that need
        /// only the time of day must take TimeOfDay themselves. For a shift ending after midnight,
        /// ShiftEnd's time of day is smaller than ShiftStart's, for example 06:00 against 22:00.
        /// </summary>
        private DateTime _ShiftStart = DateTime.MinValue;
        public DateTime ShiftStart
        {
            get { return _ShiftStart; }
            set { _ShiftStart = value; }
        }

        private DateTime _ShiftEnd = DateTime.MinValue;
        public DateTime ShiftEnd
        {
            get { return _ShiftEnd; }
            set { _ShiftEnd = value; }
        }

        /// <summary>
        /// All three flags start false, so a new Shift is not Active until a caller sets it.
        /// </summary>
        private bool _Active = false;
        public bool Active
        {
            get { return _Active; }
            set { _Active = value; }
        }

        private bool _Display = false;
        public bool Display
        {
            get { return _Display; }
            set { _Display = value; }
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

        private bool _OnRoster = false;
        public bool OnRoster
        {
            get { return _OnRoster; }
            set { _OnRoster = value; }
        }

        public Shift() { }
    }
    
    
}
