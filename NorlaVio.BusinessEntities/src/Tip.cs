/*
 * Holds one tip with a title, details and two independent flags, Active and Shown, all set and
 * read directly.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class Tip : BusinessEntity
    {
        private int _ID;
        private bool _Active;
        /// <summary>
        /// Shown is kept separately from Active, so a tip can be inactive and still marked shown;
        /// this class never changes either flag.
        /// </summary>
        private bool _Shown;
        private string _Title;
        private string _Details;

        public int ID
        {
            set { _ID = value; }
            get { return _ID; }
        }
        public bool Active
        {
            set { _Active = value; }
            get { return _Active; }
        }
        public bool Shown
        {
            set { _Shown = value; }
            get { return _Shown; }
        }
        public string Title
        {
            set { _Title = value; }
            get { return _Title; }
        }
        public string Details
        {
            set { _Details = value; }
            get { return _Details; }
        }
    }
}
