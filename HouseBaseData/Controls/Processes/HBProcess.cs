using System.Collections.Generic;
using System.Linq;

namespace HouseBaseData.Controls.Processes
{
    /// <summary>
    /// A step sequence stored as a node under Controls/Processes, its steps under its subnode
    /// Steps. ActStep names the step it stands in (empty: not running), FirstStep the step it
    /// starts with, AbortStep the step it is stopped with.
    /// </summary>
    public class HBProcess : HBNode
    {
        public HBProcess(HBNode node) : base(node)
        {
        }

        public string Name
        {
            get { return EntryName; }
        }

        public string Description
        {
            get { return ReadText("Description", ""); }
            set { WriteText("Description", value); }
        }

        public int ScanRateInSec
        {
            get { return ReadIntegerText("ScanRateInSec", 1); }
            set { WriteText("ScanRateInSec", value.ToString()); }
        }

        public string FirstStep
        {
            get { return ReadText("FirstStep", ""); }
            set { WriteText("FirstStep", value); }
        }

        public string AbortStep
        {
            get { return ReadText("AbortStep", ""); }
            set { WriteText("AbortStep", value); }
        }

        public string ActStep
        {
            get { return ReadText("ActStep", ""); }
            set { WriteText("ActStep", value); }
        }

        public string LastRun
        {
            get { return ReadText("LastRun", ""); }
        }

        /// <summary>
        /// The last step in order leads back to a step of the sequence.
        /// </summary>
        public bool IsInfiniteLoop
        {
            get
            {
                HBProcessStep last = SortStepsByNext().LastOrDefault();
                return last != null && FindAllSteps().Any(s => s.EntryName == last.NextStep);
            }
        }

        /// <summary>
        /// The sequence stands in a step other than its abort step.
        /// </summary>
        public bool IsRunning()
        {
            return !string.IsNullOrEmpty(ActStep) && ActStep != AbortStep;
        }

        /// <summary>
        /// The step it stands in waits for a timeout to move on.
        /// </summary>
        public bool IsInTimeOutStep()
        {
            if (string.IsNullOrEmpty(ActStep))
            {
                return false;
            }
            HBProcessStep step = GetProcessStepByName(ActStep);
            return step.Exists() && step.Timeout_TimeInSec > 0 && !string.IsNullOrEmpty(step.Timeout_Step);
        }

        private HBNode StepsNode
        {
            get { return GetSubNode("Steps"); }
        }

        public List<HBProcessStep> FindAllSteps()
        {
            return StepsNode.SubNodes.Select(n => new HBProcessStep(n)).ToList();
        }

        /// <summary>
        /// The steps from the first step along their NextStep links (without passing a step
        /// twice), then the steps no link reaches.
        /// </summary>
        public List<HBProcessStep> SortStepsByNext()
        {
            List<HBProcessStep> all = FindAllSteps();
            var sorted = new List<HBProcessStep>();
            HBProcessStep step = all.FirstOrDefault(s => s.EntryName == FirstStep)
                                 ?? all.FirstOrDefault(s => string.IsNullOrEmpty(s.PrevStep));
            while (step != null && !sorted.Contains(step))
            {
                sorted.Add(step);
                string next = step.NextStep;
                step = all.FirstOrDefault(s => s.EntryName == next);
            }
            sorted.AddRange(all.Where(s => !sorted.Contains(s)));
            return sorted;
        }

        public HBProcessStep GetProcessStepByName(string name)
        {
            return new HBProcessStep(StepsNode.GetSubNode(name));
        }

        public HBProcessStep AddNewStep(string name, string description)
        {
            StepsNode.MakePath();
            var step = new HBProcessStep(StepsNode.CreateSubNode(name, true));
            step.MakePath();
            if (!string.IsNullOrEmpty(description))
            {
                step.Description = description;
            }
            return step;
        }

        /// <summary>
        /// Deletes the step; the steps around it are linked to each other and links to it are
        /// cleared.
        /// </summary>
        public void DeleteStep(string name)
        {
            HBProcessStep deleted = GetProcessStepByName(name);
            string next = deleted.NextStep;
            string prev = deleted.PrevStep;
            deleted.Delete();
            foreach (HBProcessStep step in FindAllSteps())
            {
                if (step.NextStep == name)
                {
                    step.NextStep = next == name ? "" : next;
                }
                if (step.PrevStep == name)
                {
                    step.PrevStep = prev == name ? "" : prev;
                }
                if (step.Timeout_Step == name)
                {
                    step.Timeout_Step = "";
                }
            }
            if (FirstStep == name)
            {
                FirstStep = "";
            }
            if (AbortStep == name)
            {
                AbortStep = "";
            }
        }

        public static HBNode GetProcessesNode(string houseBaseRoot)
        {
            if (string.IsNullOrWhiteSpace(houseBaseRoot))
            {
                houseBaseRoot = GlobalParameters.HouseBaseRoot;
            }
            return new HBNode(houseBaseRoot).GetSubNode("Controls").GetSubNode("Processes");
        }

        public static List<HBProcess> FindAll(string houseBaseRoot = "")
        {
            return GetProcessesNode(houseBaseRoot).SubNodes.Select(n => new HBProcess(n)).ToList();
        }

        /// <summary>
        /// The process of that name (the node may not exist).
        /// </summary>
        public static HBProcess FindByName(string name, string houseBaseRoot = "")
        {
            return new HBProcess(GetProcessesNode(houseBaseRoot).GetSubNode(name));
        }

        public static HBProcess AddNewProcess(string name, string description, string houseBaseRoot = "")
        {
            HBNode processes = GetProcessesNode(houseBaseRoot);
            processes.MakePath();
            var process = new HBProcess(processes.CreateSubNode(name, true));
            process.MakePath();
            if (!string.IsNullOrEmpty(description))
            {
                process.Description = description;
            }
            return process;
        }
    }
}
