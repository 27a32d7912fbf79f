using ESV1.Core.ViewModel;

namespace ESV1.Core.Dialog.ViewModel
{
    public class BaseDialogViewModel: BaseViewModel
    {
        /// <summary>
        /// Changes to CurrentViewModel do not raise property-change notifications, so bound views
        /// will not see a new value.
        /// </summary>
        private BaseDialogViewModel _currentViewModel;
        public BaseDialogViewModel CurrentViewModel
        {
            get => _currentViewModel;
            set => _currentViewModel = value;
        }

        /// <summary>
        /// The title is passed through to BaseViewModel.
        /// </summary>
        public BaseDialogViewModel(string title) : base(title)
        {
        }
    }
}
