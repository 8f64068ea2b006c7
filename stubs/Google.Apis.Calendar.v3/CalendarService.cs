// Stand-in for Google.Apis.Calendar.v3 (not served): CalendarService with events insert, list, get and
// delete, on the served Google.Apis request layer. The service's address is the setting
// "Google.Apis.Calendar.v3.BaseUri" (app.config appSettings), which points it at this machine.
using System;
using System.Collections.Generic;
using System.Configuration;
using Google.Apis.Calendar.v3.Data;
using Google.Apis.Discovery;
using Google.Apis.Requests;
using Google.Apis.Services;
using Google.Apis.Util;
using Newtonsoft.Json;

namespace Google.Apis.Calendar.v3
{
    public class CalendarService : BaseClientService
    {
        public static class Scope
        {
            public const string Calendar = "https://www.googleapis.com/auth/calendar";
        }

        public CalendarService(Initializer initializer) : base(initializer) { Events = new EventsResource(this); }

        public EventsResource Events { get; }
        public override string Name => "calendar";
        /// <summary>
        /// With no such setting the fallback is a service on this machine, not the Google address
        /// the library uses. BasePath is empty because the whole path sits in BaseUri.
        /// </summary>
        public override string BaseUri => ConfigurationManager.AppSettings["Google.Apis.Calendar.v3.BaseUri"] ?? "http://localhost/calendar/v3/";
        public override string BasePath => "";
        public override IList<string> Features => new string[0];
    }

    public class EventsResource
    {
        private readonly IClientService _service;
        public EventsResource(IClientService service) { _service = service; }

        public InsertRequest Insert(Event body, string calendarId) => new InsertRequest(_service, body, calendarId);
        public ListRequest List(string calendarId) => new ListRequest(_service, calendarId);
        public GetRequest Get(string calendarId, string eventId) => new GetRequest(_service, calendarId, eventId);
        public DeleteRequest Delete(string calendarId, string eventId) => new DeleteRequest(_service, calendarId, eventId);

        public abstract class EventRequest<T> : ClientServiceRequest<T>
        {
            protected EventRequest(IClientService service, string calendarId, string eventId = null) : base(service)
            {
                CalendarId = calendarId;
                EventId = eventId;
                InitParameters();
            }

            [RequestParameter("calendarId", RequestParameterType.Path)] public string CalendarId { get; }
            [RequestParameter("eventId", RequestParameterType.Path)] public string EventId { get; }
            /// <summary>
            /// The method name here is the request class's name, such as InsertRequest, where the
            /// library gives the API's method name, such as insert.
            /// </summary>
            public override string MethodName => GetType().Name;
            public override string RestPath => EventId == null ? "calendars/{calendarId}/events" : "calendars/{calendarId}/events/{eventId}";

            protected override void InitParameters()
            {
                base.InitParameters();
                RequestParameters.Add("calendarId", new Parameter { Name = "calendarId", IsRequired = true, ParameterType = "path" });
                if (EventId != null) RequestParameters.Add("eventId", new Parameter { Name = "eventId", IsRequired = true, ParameterType = "path" });
            }
        }

        public class InsertRequest : EventRequest<Event>
        {
            private readonly Event _body;
            public InsertRequest(IClientService service, Event body, string calendarId) : base(service, calendarId) { _body = body; }
            public override string HttpMethod => "POST";
            protected override object GetBody() => _body;
        }

        public class ListRequest : EventRequest<Events>
        {
            public ListRequest(IClientService service, string calendarId) : base(service, calendarId) { }
            public override string HttpMethod => "GET";
            /// <summary>
            /// This stub has only these two query parameters. The library's list request has many
            /// more, such as paging and ordering.
            /// </summary>
            [RequestParameter("timeMin", RequestParameterType.Query)] public DateTime? TimeMin { get; set; }
            [RequestParameter("timeMax", RequestParameterType.Query)] public DateTime? TimeMax { get; set; }

            protected override void InitParameters()
            {
                base.InitParameters();
                RequestParameters.Add("timeMin", new Parameter { Name = "timeMin", IsRequired = false, ParameterType = "query" });
                RequestParameters.Add("timeMax", new Parameter { Name = "timeMax", IsRequired = false, ParameterType = "query" });
            }
        }

        public class GetRequest : EventRequest<Event>
        {
            public GetRequest(IClientService service, string calendarId, string eventId) : base(service, calendarId, eventId) { }
            public override string HttpMethod => "GET";
        }

        public class DeleteRequest : EventRequest<string>
        {
            public DeleteRequest(IClientService service, string calendarId, string eventId) : base(service, calendarId, eventId) { }
            public override string HttpMethod => "DELETE";
        }
    }
}

namespace Google.Apis.Calendar.v3.Data
{
    public class Event : IDirectResponseSchema
    {
        [JsonProperty("id")] public string Id { get; set; }
        [JsonProperty("summary")] public string Summary { get; set; }
        [JsonProperty("description")] public string Description { get; set; }
        [JsonProperty("start")] public EventDateTime Start { get; set; }
        [JsonProperty("end")] public EventDateTime End { get; set; }
        public string ETag { get; set; }
    }

    public class EventDateTime
    {
        [JsonProperty("dateTime")] public DateTime? DateTime { get; set; }
        [JsonProperty("date")] public string Date { get; set; }
    }

    public class Events : IDirectResponseSchema
    {
        [JsonProperty("items")] public IList<Event> Items { get; set; }
        public string ETag { get; set; }
    }
}
