using System.Collections.Generic;

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Contains the business-layer logic for the barcodes.
	/// </summary>
	public class Barcodes
	{
		/// <summary>
		/// Retrieve a list of barcodes.
		/// </summary>
		public static List<BusinessEntities.Barcode> Find()
		{
			// Pure pass-through to the data layer with no filtering or caching here.
			return DataAccessLayer.Barcodes.SelectAll();
		}

		/// <summary>
		/// Gets a barcode.
		/// </summary>
		public static BusinessEntities.Barcode FindByID(int ID)
		{
			return DataAccessLayer.Barcodes.SelectById(ID);
		}
		
		/// <summary>
		/// Gets a barcode.
		/// </summary>
		public static BusinessEntities.Barcode FindByBarcode(string barcode)
		{
			// Lookup by the barcode text instead of the numeric ID; what happens on no match or on
			// duplicate codes is up to the data layer.
			return DataAccessLayer.Barcodes.SelectByBarcode(barcode);
		}

		/// <summary>
		/// Retrieve a list of barcodes by the specified field name and value.
		/// </summary>
		public static List<BusinessEntities.Barcode> FindBy(BusinessEntities.Constants.BarcodeFields fieldName, object value)
		{
			return DataAccessLayer.Barcodes.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Retrieve a list of barcodes by the specified field name and value.
		/// </summary>
		public static List<BusinessEntities.Barcode> FindBy(BusinessEntities.Constants.BarcodeFields fieldName, string operatorType, object value)
		{
			// The operator string is not validated here.
			return DataAccessLayer.Barcodes.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Retrieve a list of barcodes by the specified field name, value and sort field.
		/// </summary>
		public static List<BusinessEntities.Barcode> FindBy(BusinessEntities.Constants.BarcodeFields fieldName, object value, BusinessEntities.Constants.BarcodeFields sortField)
		{
			return DataAccessLayer.Barcodes.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Retrieve a list of barcodes by the specified field name, value and sort field.
		/// </summary>
		public static List<BusinessEntities.Barcode> FindBy(BusinessEntities.Constants.BarcodeFields fieldName, string operatorType, object value, BusinessEntities.Constants.BarcodeFields sortField)
		{
			return DataAccessLayer.Barcodes.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Saves a barcode.
		/// </summary>
		public static bool Save(ref BusinessEntities.Barcode barcode)
		{
			bool success = false;

			// Determine if we need to add or update
			if(DataAccessLayer.Barcodes.SelectById(barcode.ID) != null)
			{
				success = DataAccessLayer.Barcodes.Update(barcode);
			}
			else
			{
				// By ref so an ID assigned on insert reaches the caller's variable.
				success = DataAccessLayer.Barcodes.Insert(ref barcode);
			}

			return success;
		}

		/// <summary>
		/// Deletes a barcode.
		/// </summary>
		public static bool Delete(BusinessEntities.Barcode barcode)
		{
			// The delete result is passed straight back.
			return DataAccessLayer.Barcodes.Delete(barcode);
		}
	}
}
