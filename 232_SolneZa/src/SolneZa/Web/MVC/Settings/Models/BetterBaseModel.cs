/*
 * Adds JSON copying to the base model: every PopulateFromModel overload ends in the JToken one,
 * which writes only the keys present onto this instance, and PopulateModel<T> serializes this
 * instance into the given one and returns it.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using SolneZa.SDK.Web.MVC.Models;

namespace SolneZa.Web.MVC.Settings.Models
{
    public class BetterBaseModel : BaseModel
    {
        public virtual void PopulateFromModel(string json) => PopulateFromModel(JToken.Parse(json));

        public virtual void PopulateFromModel(object obj) => PopulateFromModel(JToken.FromObject(obj));

        public virtual void PopulateFromModel(JToken jObject) =>
            JsonConvert.PopulateObject(jObject.ToString(), this, new JsonSerializerSettings
            {
                ReferenceLoopHandling = ReferenceLoopHandling.Ignore
            });

        public virtual T PopulateModel<T>(T model)
        {
            JsonConvert.PopulateObject(JsonConvert.SerializeObject(this), model);
            return model;
        }
    }
}
