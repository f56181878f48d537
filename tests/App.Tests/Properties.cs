using Xunit;

// The tests share ParamCache.GlobalWizardParams and open windows, so they run one at a time.
[assembly: CollectionBehavior(DisableTestParallelization = true)]
