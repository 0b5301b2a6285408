<?xml version="1.0" encoding="utf-8"?>
<mml>
  <menu id="MainMenu" />
</mml>
