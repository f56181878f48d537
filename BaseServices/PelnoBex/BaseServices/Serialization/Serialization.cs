// The pages import this namespace for the wizard's serialization helpers; none of them is used.
namespace PelnoBex.BaseServices.Serialization
{
}
