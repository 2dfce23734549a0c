-- Seed of the push job (034, setting CPROPERTY_ID = P001): the mobile apps of property P001. The
-- app id and REST key stay placeholders; the push endpoint stand-in (stubs/PushEndpoint) takes any.
INSERT INTO GSM_MOBILE_APP_CONFIG (CPROPERTY_ID, CAPP_TYPE, CAPP_ID, CTOKEN_ID) VALUES
  ('P001', 'EFORM_TENANT', '<ONESIGNAL_APP_ID>', '<ONESIGNAL_REST_API_KEY>'),
  ('P001', 'EFORM_ADMIN', '<ONESIGNAL_APP_ID>', '<ONESIGNAL_REST_API_KEY>');
