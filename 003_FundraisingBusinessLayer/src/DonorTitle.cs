namespace Fundraising.BusinessLayer
{
	/// <summary>
	/// Summary description for DonorTitle.
	/// </summary>
	internal class DonorTitle
	{

		/// <summary>
		/// Has no members beyond an empty constructor.
		/// </summary>
		public DonorTitle()
		{
		}
	}
}
