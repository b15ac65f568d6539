/*
 * Holds layout settings for printing cards: an image folder, how many cards go in a row, how many
 * rows fit on a page, the horizontal and vertical separation and a flag for an alternate template.
 * Each setting is a plain field behind a get/set property.
 */
using System.Drawing.Drawing2D;
using System.Drawing.Printing;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
	internal class Printing
	{
        private string _imageFolder;
        private int _cardsPerRow;
        private int _rowsPerPage;
        private int _horizontalSeparation;
        private int _verticalSeparation;
        private bool _useAlternateTemplate;
        #region Property Methods
        public string ImageFolder
        {
            get { return _imageFolder; }
            set { _imageFolder = value; }
        }
        /// <summary>
        /// Values are stored as given; no range check stops zero or negative counts.
        /// </summary>
        public int CardsPerRow
        {
            get { return _cardsPerRow; }
            set { _cardsPerRow = value; }
        }
        public int RowsPerPage
        {
            get { return _rowsPerPage; }
            set { _rowsPerPage = value; }
        }
        public int HorizontalSeparation
        {
            get { return _horizontalSeparation; }
            set { _horizontalSeparation = value; }
        }
        public int VerticalSeparation
        {
            get { return _verticalSeparation; }
            set { _verticalSeparation = value; }
        }
        public bool UseAlternateTemplate
        {
            get { return _useAlternateTemplate; }
            set { _useAlternateTemplate = value; }
        }
        #endregion

        private int _currentPrintItemIndex = -1;
	}
}
