/*
 * Opens the modal dialogs for Organisation, Wache, Fahrzeug and Kontakt, plus the Stammdaten
 * dialog. Each entity method builds a title and puts the entity's view model inside a
 * BaseDialogViewModel, which becomes a BaseDialogWindow's DataContext. It then routes the view
 * model's OK and abort requests to the window and blocks in ShowDialog until the window closes.
 * Only a true dialog result hands back the view model's entity; any other result returns null.
 */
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

		// Edit mode reads organisation.Name, so a null organisation throws here; with Name "Nord"
		// the title is "Organisation bearbeiten - Nord".
		if (!isEditMode)
			title = "Organisation anlegen";
		else
			title = $"Organisation bearbeiten - {organisation.Name}";


		var dialogViewModel = new BaseDialogViewModel(title);
		var viewModel = new OrganisationViewModel(title);
		viewModel.OkDialogResultRequest += dialogWindow.OnOk;
		viewModel.AbortDialogResultRequest += dialogWindow.OnAbort;

		// Create mode sets no entity, so OK returns whatever Organisation the view model holds
		// when the window closes.
		if (isEditMode)
			viewModel.Organisation = organisation;

		// Every setting must be in place before ShowDialog, which blocks until the window closes.
		dialogWindow.SizeToContent = SizeToContent.WidthAndHeight;
		dialogWindow.ResizeMode = ResizeMode.CanMinimize;
		dialogWindow.WindowStartupLocation = WindowStartupLocation.CenterScreen;
		dialogWindow.ShowInTaskbar = false;
		dialogWindow.DataContext = dialogViewModel;
		dialogViewModel.CurrentViewModel = viewModel;

		// Read only after the modal dialog has closed; null when it was cancelled.
		return dialogWindow.ShowDialog() == true ? viewModel.Organisation : null;

	}

	/// <summary>
	/// The title is built before ShowEntityWindow runs, so in each of these three methods edit mode
	/// with a null entity throws.
	/// </summary>
	public Wache ShowWacheWindow(bool isEditMode = false, Wache wache = null) =>
		ShowEntityWindow(new WacheViewModel(isEditMode ? $"Wache bearbeiten - {wache.Name}" : "Wache anlegen"), isEditMode, wache);

	public Fahrzeug ShowFahrzeugWindow(bool isEditMode = false, Fahrzeug fahrzeug = null) =>
		ShowEntityWindow(new FahrzeugViewModel(isEditMode ? $"Fahrzeug bearbeiten - {fahrzeug.FunkrufnameLang}" : "Fahrzeug anlegen"), isEditMode, fahrzeug);

	public Kontakt ShowKontaktWindow(bool isEditMode = false, Kontakt kontakt = null) =>
		ShowEntityWindow(new KontaktViewModel(isEditMode ? $"Kontakt bearbeiten - {kontakt.Name}" : "Kontakt anlegen"), isEditMode, kontakt);

	/// <summary>
	/// Shows the base dialog with the view model as ShowOrganisationWindow does; returns the
	/// entity, or null when the dialog was cancelled.
	/// </summary>
	private static T ShowEntityWindow<T>(EntityViewModel<T> viewModel, bool isEditMode, T entity) where T : class, new()
	{
		var dialogWindow = new BaseDialogWindow();
		var dialogViewModel = new BaseDialogViewModel(viewModel.Title);
		viewModel.OkDialogResultRequest += dialogWindow.OnOk;
		viewModel.AbortDialogResultRequest += dialogWindow.OnAbort;

		// In create mode the view model keeps its own Entity, and that is what OK returns.
		if (isEditMode)
			viewModel.Entity = entity;

		dialogWindow.SizeToContent = SizeToContent.WidthAndHeight;
		dialogWindow.ResizeMode = ResizeMode.CanMinimize;
		dialogWindow.WindowStartupLocation = WindowStartupLocation.CenterScreen;
		dialogWindow.ShowInTaskbar = false;
		dialogWindow.DataContext = dialogViewModel;
		dialogViewModel.CurrentViewModel = viewModel;

		// ShowDialog returns bool?, and false and null both give null, which the class constraint
		// on T permits.
		return dialogWindow.ShowDialog() == true ? viewModel.Entity : null;
	}

	/// <summary>
	/// Shows the Stammdaten dialog with no OK or abort routing and returns nothing, ignoring the
	/// dialog result.
	/// </summary>
	public void ShowStammdatenWindow()
	{
		var dialogWindow = new BaseDialogWindow();
		string title = "Stammdatenverwaltung";
		var dialogViewModel = new BaseDialogViewModel(title);
		var viewModel = new StammdatenViewModel(title);

		dialogWindow.SizeToContent = SizeToContent.WidthAndHeight;
		dialogWindow.ResizeMode = ResizeMode.CanMinimize;
		dialogWindow.WindowStartupLocation = WindowStartupLocation.CenterScreen;
		dialogWindow.DataContext = dialogViewModel;
		dialogViewModel.CurrentViewModel = viewModel;

		dialogWindow.ShowDialog();
	}
}
