using System.Collections.Generic;

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Contains the business-layer logic for the CC details.
	/// </summary>
	public class CCDetails
	{
		/// <summary>
		/// Retrieve a list of cC details.
		/// </summary>
		public static List<BusinessEntities.CCDetails> Find()
		{
			// Returns every stored row; callers reading one value use GetField.
			return DataAccessLayer.CCDetails.SelectAll();
		}

		/// <summary>
		/// Gets a cC detail.
		/// </summary>
		public static BusinessEntities.CCDetails FindByID(int ID)
		{
			return DataAccessLayer.CCDetails.SelectById(ID);
		}

		/// <summary>
		/// Retrieve a list of cC details by the specified field name and value.
		/// </summary>
		public static List<BusinessEntities.CCDetails> FindBy(BusinessEntities.Constants.CCDetailsFields fieldName, object value)
		{
			return DataAccessLayer.CCDetails.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Retrieve a list of cC details by the specified field name and value.
		/// </summary>
		public static List<BusinessEntities.CCDetails> FindBy(BusinessEntities.Constants.CCDetailsFields fieldName, string operatorType, object value)
		{
			// The operator string is forwarded unchecked to the data layer.
			return DataAccessLayer.CCDetails.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Retrieve a list of cC details with the specified logical operator.
		/// </summary>
		public static List<BusinessEntities.CCDetails> FindBy(BusinessEntities.Constants.CCDetailsFields fieldName1, string operatorType1, object value1, BusinessEntities.Constants.CCDetailsFields fieldName2, string operatorType2, object value2)
		{
			// No join operand here, so how the two conditions combine is set by the data layer;
			// use the next overload to choose it.
			return DataAccessLayer.CCDetails.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Retrieve a list of cC details with the specified logical operator.
		/// </summary>
		public static List<BusinessEntities.CCDetails> FindBy(BusinessEntities.Constants.CCDetailsFields fieldName1, string operatorType1, object value1, string joinOperand, BusinessEntities.Constants.CCDetailsFields fieldName2, string operatorType2, object value2)
		{
			// The join operand is passed through as given and placed between the two conditions by
			// the data layer.
			return DataAccessLayer.CCDetails.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Retrieve a list of cC details with the specified logical operator.
		/// </summary>
		public static List<BusinessEntities.CCDetails> FindBy(BusinessEntities.Constants.CCDetailsFields fieldName1, string operatorType1, object value1, string joinOperand1, BusinessEntities.Constants.CCDetailsFields fieldName2, string operatorType2, object value2, string joinOperand2, BusinessEntities.Constants.CCDetailsFields fieldName3, string operatorType3, object value3)
		{
			// joinOperand1 links conditions one and two, joinOperand2 links two and three; neither
			// is validated here.
			return DataAccessLayer.CCDetails.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
		}

		/// <summary>
		/// Retrieve a list of cC details by the specified field name, value and sort field.
		/// </summary>
		public static List<BusinessEntities.CCDetails> FindBy(BusinessEntities.Constants.CCDetailsFields fieldName, object value, BusinessEntities.Constants.CCDetailsFields sortField)
		{
			return DataAccessLayer.CCDetails.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Retrieve a list of cC details by the specified field name, value and sort field.
		/// </summary>
		public static List<BusinessEntities.CCDetails> FindBy(BusinessEntities.Constants.CCDetailsFields fieldName, string operatorType, object value, BusinessEntities.Constants.CCDetailsFields sortField)
		{
			return DataAccessLayer.CCDetails.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Saves a cC detail.
		/// </summary>
		public static bool Save(ref BusinessEntities.CCDetails ccdetails)
		{
			bool success = false;

			// Determine if we need to add or update
			if(DataAccessLayer.CCDetails.SelectById(ccdetails.ID) != null)
			{
				success = DataAccessLayer.CCDetails.Update(ccdetails);
			}
			else
			{
				// By ref so the caller's object is replaced with the stored one, including any new
				// ID.
				success = DataAccessLayer.CCDetails.Insert(ref ccdetails);
			}

			return success;
		}

		/// <summary>
		/// Deletes a cC detail.
		/// </summary>
		public static bool Delete(BusinessEntities.CCDetails ccdetails)
		{
			return DataAccessLayer.CCDetails.Delete(ccdetails);
		}

		/// <summary>
		/// Deletes all cC details.
		/// </summary>
		public static bool DeleteAll()
		{
			// Removes every row with no filter; afterwards GetField finds no record.
			return DataAccessLayer.CCDetails.DeleteAll();
		}

		/// <summary>
		/// Gets the value of a specific CC detail.
		/// </summary>
		public static object GetField(int nID, BusinessEntities.Constants.CCDetailsFields fieldName)
		{
			object output = null;
			// Reads the record with ID nID. If that lookup returns null, so does this method.
			BusinessEntities.CCDetails ccDetail = FindByID(nID);
			if (ccDetail == null)
				return output;
			switch (fieldName)
			{
				case BusinessEntities.Constants.CCDetailsFields.ID:
					output = ccDetail.ID;
					break;
				case BusinessEntities.Constants.CCDetailsFields.CustomerID:
					output = ccDetail.CustomerID;
					break;
				case BusinessEntities.Constants.CCDetailsFields.CCType:
					output = ccDetail.CCType;
					break;
				case BusinessEntities.Constants.CCDetailsFields.CCName:
					output = ccDetail.CCName;
					break;
				case BusinessEntities.Constants.CCDetailsFields.CCNumber:
					output = ccDetail.CCNumber;
					break;
				case BusinessEntities.Constants.CCDetailsFields.CCExpiry:
					output = ccDetail.CCExpiry;
					break;
				case BusinessEntities.Constants.CCDetailsFields.CCRefNum:
					output = ccDetail.CCRefNum;
					break;
				// A field with no case here yields null, which looks the same to the caller as a
				// stored null value.
				default:
					break;
			}
			// The value is returned boxed as object; callers must cast it to the field's own type.
			return output;
		}
	}
}
