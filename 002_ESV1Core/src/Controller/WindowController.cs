using ESV1.Core.Controller.Contract;
using ESV1.Core.Dialog;
using ESV1.Core.Dialog.ViewModel;
using ESV1.Core.Model;
using System.Windows;

namespace ESV1.Core.Controller;

public class WindowController : IWindowController
{
	public Organisation ShowOrganisationWindow(bool isEditMode = false, Organisation? organisation = null)
	{
		var dialogWindow = new BaseDialogWindow();

		string title = string.Empty;

		if (!isEditMode)
			title = "Organisation anlegen";
		else
			title = $"Organisation bearbeiten - {organisation.Name}";


		var dialogViewModel = new BaseDialogViewModel(title);
		var viewModel = new OrganisationViewModel(title);
		// Wired before ShowDialog, which blocks, so that OK and abort from the view model can
		// close the window.
		viewModel.OkDialogResultRequest += dialogWindow.OnOk;
		viewModel.AbortDialogResultRequest += dialogWindow.OnAbort;

		if (isEditMode)
			viewModel.Organisation = organisation;

		dialogWindow.SizeToContent = SizeToContent.WidthAndHeight;
		dialogWindow.ResizeMode = ResizeMode.CanMinimize;
		dialogWindow.WindowStartupLocation = WindowStartupLocation.CenterScreen;
		dialogWindow.ShowInTaskbar = false;
		dialogWindow.DataContext = dialogViewModel;
		// The dialog shows CurrentViewModel, so the editing view model goes into the dialog view
		// model set as DataContext.
		dialogViewModel.CurrentViewModel = viewModel;

		dialogWindow.ShowDialog();

		// Read only after the modal dialog has closed. It is returned whichever way the dialog was
		// closed.
		return viewModel.Organisation;

	}

	public void ShowStammdatenWindow()
	{
		var dialogWindow = new BaseDialogWindow();
		string title = "Stammdatenverwaltung";
		var dialogViewModel = new BaseDialogViewModel(title);
		// No OK or abort handlers are wired here, and nothing is returned.
		var viewModel = new StammdatenViewModel(title);

		dialogWindow.SizeToContent = SizeToContent.WidthAndHeight;
		dialogWindow.ResizeMode = ResizeMode.CanMinimize;
		dialogWindow.WindowStartupLocation = WindowStartupLocation.CenterScreen;
		dialogWindow.DataContext = dialogViewModel;
		dialogViewModel.CurrentViewModel = viewModel;

		dialogWindow.ShowDialog();
	}
}
