namespace BrideRa.BusinessTier.DAL.Constants
{
	#region using directives


	#endregion

	/// <summary>
	/// Encapsulates database field operators.
	/// This enumeration is a single framework agnostic location used by the data access tier for database
	/// reference purposes where field operator values are needed.
	/// </summary>
	public enum Operators
	{
		/// <summary>
		/// The members are used only by name and order. Nothing shown maps them to SQL text.
		/// </summary>
		Equals,
		NotEqualTo,
		GreaterThan,
		GreaterThanOrEqualTo,
		LessThan,
		LessThanOrEqualTo,
		IsLike,
		NotLike,
		AndIsTrue,
		OrIsTrue
	}
}
