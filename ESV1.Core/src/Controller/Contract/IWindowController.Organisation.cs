using ESV1.Core.Model;

namespace ESV1.Core.Controller.Contract;

public interface IWindowController
{

	/// <summary>
	/// Returns the dialog's Organisation once it closes; edit mode expects an organisation.
	/// </summary>
	public Organisation ShowOrganisationWindow(bool isEditMode = false, Organisation? organisation = null);

	public void ShowStammdatenWindow();
}
