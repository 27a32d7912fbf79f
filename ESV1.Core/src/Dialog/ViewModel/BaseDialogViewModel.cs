/*
 * Extends BaseViewModel with a CurrentViewModel property that holds another dialog view model;
 * each assignment raises a change notification, even when the same instance is assigned again.
 */
using ESV1.Core.ViewModel;

namespace ESV1.Core.Dialog.ViewModel
{
    public class BaseDialogViewModel: BaseViewModel
    {
        private BaseDialogViewModel _currentViewModel;
        public BaseDialogViewModel CurrentViewModel
        {
            get => _currentViewModel;
            set
            {
                _currentViewModel = value;
                OnPropertyChanged();
            }
        }

        /// <summary>
        /// The title is passed through to BaseViewModel.
        /// </summary>
        public BaseDialogViewModel(string title) : base(title)
        {
        }
    }
}
