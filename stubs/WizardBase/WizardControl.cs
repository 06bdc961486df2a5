// Stand-in for the WizardBase WinForms wizard library (WizardControl and its steps), which no
// package registry serves. It shows one step at a time with a title bar and Back / Next (Finish
// on the last step) / Cancel buttons.
// Step changes: Next raises NextButtonClick, Back raises BackButtonClick. If the handler sets
// CurrentStepIndex, that step is where the wizard goes; otherwise it goes one step forward or
// back. Finish raises FinishButtonClick and Cancel raises CancelButtonClick (no step change).
// NextButtonEnabled stays as last set; it is not reset when the step changes.
using System;
using System.Collections.ObjectModel;
using System.Drawing;
using System.Windows.Forms;

namespace WizardBase
{
    public delegate void WizardClickEventHandler(WizardControl sender, WizardClickEventArgs args);
    public delegate void WizardNextButtonClickEventHandler(WizardControl sender, WizardNextButtonClickEventArgs args);

    public class WizardClickEventArgs : EventArgs { }

    public class WizardNextButtonClickEventArgs : WizardClickEventArgs { }

    /// <summary>One page of the wizard; its controls are added to it like to a panel.</summary>
    public class WizardStep : Panel
    {
        public string Title { get; set; } = "";
        public string Subtitle { get; set; } = "";
    }

    public class StartStep : WizardStep { }

    public class IntermediateStep : WizardStep { }

    public class FinishStep : WizardStep { }

    /// <summary>The steps in the order the wizard shows them.</summary>
    public class WizardStepCollection : Collection<WizardStep>
    {
        private readonly WizardControl owner;

        internal WizardStepCollection(WizardControl owner)
        {
            this.owner = owner;
        }

        public void AddRange(WizardStep[] steps)
        {
            foreach (WizardStep step in steps)
                Add(step);
        }

        protected override void InsertItem(int index, WizardStep item)
        {
            base.InsertItem(index, item);
            owner.StepAdded(item);
        }
    }

    public class WizardControl : UserControl
    {
        private readonly Label titleLabel = new Label { Dock = DockStyle.Top, Height = 22, Font = new Font(SystemFonts.DefaultFont, FontStyle.Bold) };
        private readonly Label subtitleLabel = new Label { Dock = DockStyle.Top, Height = 20 };
        private readonly Panel stepPanel = new Panel { Dock = DockStyle.Fill };
        private readonly FlowLayoutPanel buttonBar = new FlowLayoutPanel { Dock = DockStyle.Bottom, Height = 34, FlowDirection = FlowDirection.RightToLeft };
        private readonly Button backButton = new Button { Name = "backButton", Text = "< Back" };
        private readonly Button nextButton = new Button { Name = "nextButton", Text = "Next >" };
        private readonly Button cancelButton = new Button { Name = "cancelButton", Text = "Cancel" };
        private int currentStepIndex = -1;
        private bool stepSetByHandler;

        public event WizardNextButtonClickEventHandler NextButtonClick;
        public event WizardClickEventHandler BackButtonClick;
        public event EventHandler FinishButtonClick;
        public event EventHandler CancelButtonClick;

        public WizardControl()
        {
            WizardSteps = new WizardStepCollection(this);
            buttonBar.Controls.AddRange(new Control[] { cancelButton, nextButton, backButton });
            Controls.Add(stepPanel);
            Controls.Add(buttonBar);
            Controls.Add(subtitleLabel);
            Controls.Add(titleLabel);
            backButton.Click += (s, e) => GoToStep(-1);
            nextButton.Click += (s, e) => GoToStep(+1);
            cancelButton.Click += (s, e) => CancelButtonClick?.Invoke(this, EventArgs.Empty);
        }

        public WizardStepCollection WizardSteps { get; }

        public bool NextButtonEnabled
        {
            get => nextButton.Enabled;
            set => nextButton.Enabled = value;
        }

        public int CurrentStepIndex
        {
            get => currentStepIndex;
            set
            {
                if (value < 0 || value >= WizardSteps.Count)
                    throw new ArgumentOutOfRangeException(nameof(value), value, "No wizard step has this index.");
                stepSetByHandler = true;
                currentStepIndex = value;
                for (int i = 0; i < WizardSteps.Count; i++)
                    WizardSteps[i].Visible = i == value;
                titleLabel.Text = WizardSteps[value].Title;
                subtitleLabel.Text = WizardSteps[value].Subtitle;
                backButton.Enabled = value > 0;
                nextButton.Text = value == WizardSteps.Count - 1 ? "Finish" : "Next >";
            }
        }

        internal void StepAdded(WizardStep step)
        {
            step.Dock = DockStyle.Fill;
            step.Visible = false;
            stepPanel.Controls.Add(step);
            CurrentStepIndex = Math.Max(currentStepIndex, 0); // shows the step; Next reads Finish only on the last one
        }

        private void GoToStep(int direction)
        {
            if (direction > 0 && currentStepIndex == WizardSteps.Count - 1)
            {
                FinishButtonClick?.Invoke(this, EventArgs.Empty);
                return;
            }
            int from = currentStepIndex;
            stepSetByHandler = false;
            if (direction > 0)
                NextButtonClick?.Invoke(this, new WizardNextButtonClickEventArgs());
            else
                BackButtonClick?.Invoke(this, new WizardClickEventArgs());
            // The handler may have closed the form, or chosen the step itself.
            if (IsDisposed || stepSetByHandler)
                return;
            CurrentStepIndex = from + direction;
        }
    }
}
