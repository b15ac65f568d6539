/*
 * Pairs a System.Drawing.Image with a JobID int as get/set properties derived from BusinessEntity.
 */
using BrideRa.BusinessTier.BusinessEntities;


namespace NorlaVio.BusinessEntities
{ 
    public class JobPhoto : BusinessEntity
    {
        private int _ID;
        private int _JobID;
        /// <summary>
        /// The getter returns the stored reference, so disposing the returned Image also disposes
        /// this entity's photo.
        /// </summary>
        private System.Drawing.Image _Photo;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public int JobID
        {
            get { return _JobID; }
            set { _JobID = value; }
        }
        public System.Drawing.Image Photo
        {
            get { return _Photo; }
            set { _Photo = value; }
        }
        

    }
}
