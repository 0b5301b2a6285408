<?xml version="1.0" encoding="utf-8"?>
<mml>
  <menu id="MainMenu" layout="DesktopMedium">
    <element id="Messaging">
      <label type="name" textid="TXT_MESSAGING" />
      <icon pos="selected" source="internal">ICON_MESSAGING_SEL</icon>
      <icon pos="unselected" source="internal">ICON_MESSAGING_UNSEL</icon>
      <link type="internal">MESSAGING</link>
    </element>
    <element id="Settings">
      <label type="name" textid="TXT_SETTINGS" />
      <icon pos="selected" source="internal">ICON_SETTINGS_SEL</icon>
      <icon pos="unselected" source="internal">ICON_SETTINGS_UNSEL</icon>
      <link type="internal">SETTINGS</link>
    </element>
  </menu>
</mml>
